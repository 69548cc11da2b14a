// Remplaçant des serveurs Google (contacts, agendas) : le stockage local des comptes.
// Chaque compte (login) a son dossier sous la racine nommée par la variable d'environnement
// GOOGLE_STUB_DIR (par défaut le dossier "GoogleStub" des données locales de l'utilisateur) :
//   <racine>/<login>/contacts.json, groupes.json, photos/<id>, agendas.json, evenements.json
// Un compte existe quand son dossier existe. Chaque requête relit les fichiers et réécrit ceux
// qu'elle modifie, de sorte qu'on peut regarder ou modifier le compte entre deux exécutions.
using System;
using System.Collections.Generic;
using System.IO;
using Newtonsoft.Json;

namespace Google.Stockage
{
    internal static class Magasin
    {
        #region "Déclarations"
        public const string m_str_VariableDossier = "GOOGLE_STUB_DIR";
        public const string m_str_FichierContacts = "contacts.json";
        public const string m_str_FichierGroupes = "groupes.json";
        public const string m_str_FichierAgendas = "agendas.json";
        public const string m_str_FichierEvenements = "evenements.json";
        public const string m_str_DossierPhotos = "photos";

        /// <summary> Un seul accès à la fois aux fichiers des comptes (la synchro tourne sur un thread). </summary>
        public static readonly object Verrou = new object();

        public static readonly JsonSerializerSettings Reglages = new JsonSerializerSettings
        {
            DateParseHandling = DateParseHandling.None,
            DateTimeZoneHandling = DateTimeZoneHandling.Local,
            NullValueHandling = NullValueHandling.Ignore,
            ConstructorHandling = ConstructorHandling.AllowNonPublicDefaultConstructor,
            Formatting = Formatting.Indented
        };
        #endregion

        #region "Dossiers"
        public static string DossierRacine
        {
            get
            {
                string strDossier = Environment.GetEnvironmentVariable(m_str_VariableDossier);
                if (string.IsNullOrWhiteSpace(strDossier))
                    strDossier = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "GoogleStub");
                return strDossier;
            }
        }

        public static string DossierCompte(string strLogin)
        {
            return Path.Combine(DossierRacine, strLogin ?? "");
        }

        public static bool CompteExiste(string strLogin)
        {
            if (string.IsNullOrWhiteSpace(strLogin) || strLogin.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0)
                return false;
            return Directory.Exists(DossierCompte(strLogin));
        }
        #endregion

        #region "Lecture / écriture"
        public static T Lire<T>(string strLogin, string strFichier) where T : new()
        {
            string strChemin = Path.Combine(DossierCompte(strLogin), strFichier);
            if (!File.Exists(strChemin))
                return new T();
            T valeur = JsonConvert.DeserializeObject<T>(File.ReadAllText(strChemin), Reglages);
            return valeur == null ? new T() : valeur;
        }

        public static void Ecrire<T>(string strLogin, string strFichier, T valeur)
        {
            string strChemin = Path.Combine(DossierCompte(strLogin), strFichier);
            File.WriteAllText(strChemin, JsonConvert.SerializeObject(valeur, Reglages));
        }

        /// <summary> Copie indépendante d'un objet (ce que renverrait le serveur). </summary>
        public static T Copier<T>(T valeur)
        {
            return JsonConvert.DeserializeObject<T>(JsonConvert.SerializeObject(valeur, Reglages), Reglages);
        }

        public static string CheminPhoto(string strLogin, string strId)
        {
            return Path.Combine(DossierCompte(strLogin), m_str_DossierPhotos, strId);
        }
        #endregion

        #region "Identifiants"
        /// <summary> Identifiant de 16 chiffres hexadécimaux (forme des identifiants de contacts Google). </summary>
        public static string NouvelId()
        {
            return Guid.NewGuid().ToString("N").Substring(0, 16);
        }

        public static string NouvelETag()
        {
            return "\"" + Convert.ToBase64String(Guid.NewGuid().ToByteArray()).TrimEnd('=') + "\"";
        }
        #endregion
    }
}
