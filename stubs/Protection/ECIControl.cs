// Remplaçant de ECIControl.Protection (création, déplacement et modification des jetons logiciels, bibliothèque de
// l'éditeur non servie) : un jeton est un vrai fichier <dossier>\<produit>.ejp ; les codes (GenererCode, Executer
// avec un code) sont la vérification de licence : ce remplaçant les refuse tous.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;

namespace ECIControl
{
    public class Protection
    {
        #region "Types"
        public enum TypeFonctionnement { Illimite = 0, NbDeJour = 1 }

        /// <summary>Etats d'un jeton ; les noms des deux familles d'appelants désignent les mêmes valeurs.</summary>
        public enum TypeEtatJeton
        {
            Vide = 0,
            Actif = 1, Standard = 1,
            Evaluation = 2, Multi = 2, eJeton_Test = 2,
            Location = 3, Mois = 3, eJeton_Restreint = 3,
            Bloque = 4, Blocage = 4, eJeton_Bloque_Virtuel_Sup = 4,
            Inactif = 5, eJeton_Fin = 5
        }

        public enum TypeAction { ePRIVILIX_MAJ = 1, ePRIVILIX_DCM = 2, DeBlocageLicence = 3 }

        public struct sParametres
        {
            public string PathDossierAppli;
            public string CodeProduit;
            public string Version;
            public string NumSerie;
            public string NumMAJ;
            public string CodeModification;
            public int NbsJourRestant;
            public int NbsUtilisation;
            public DateTime DateLimite;
            public TypeFonctionnement ModeFonctionnement;
            public TypeEtatJeton EtatJeton;
            public double Valeur;
            public string Entreprise, Nom, Prenom, Adresse1, Adresse2, CodePostal, Ville, Pays, Tel, Fax, Mail;
            public int ErreurNum;
            public string ErreurDescription;
        }
        #endregion

        #region "Erreurs"
        public const int ERR_PARAMETRES = 1;
        public const int ERR_INTROUVABLE = 2;
        public const int ERR_ECRITURE = 3;
        public const int ERR_EXISTE = 19;
        public const int ERR_CODE_REFUSE = 30;

        private static sParametres Erreur(sParametres p, int num, string description)
        {
            p.ErreurNum = num;
            p.ErreurDescription = description;
            return p;
        }
        #endregion

        #region "Jetons"
        /// <summary>Ecrit un jeton neuf &lt;PathDossierAppli&gt;\&lt;CodeProduit&gt;.ejp avec les paramètres donnés.</summary>
        /// <param name="str_Editeur">Editeur inscrit dans le jeton.</param>
        /// <param name="str_NumSerie">Numéro de série du jeton s'il n'est pas dans les paramètres.</param>
        public sParametres CreerJetonVierge(sParametres parametres, string str_Editeur, string str_NumSerie)
        {
            if (string.IsNullOrEmpty(parametres.CodeProduit) || string.IsNullOrEmpty(parametres.PathDossierAppli))
                return Erreur(parametres, ERR_PARAMETRES, "Code produit ou dossier de l'application manquant.");
            if (!Directory.Exists(parametres.PathDossierAppli))
                return Erreur(parametres, ERR_INTROUVABLE, "Dossier introuvable : " + parametres.PathDossierAppli);
            if (string.IsNullOrEmpty(parametres.NumSerie)) parametres.NumSerie = str_NumSerie;
            if (string.IsNullOrEmpty(parametres.NumMAJ)) parametres.NumMAJ = "0";
            try
            {
                FichierJeton.Ecrire(Path.Combine(parametres.PathDossierAppli, parametres.CodeProduit + ".ejp"), parametres, str_Editeur);
            }
            catch (Exception ex)
            {
                return Erreur(parametres, ERR_ECRITURE, ex.Message);
            }
            return Erreur(parametres, 0, "");
        }

        /// <summary>Déplace le jeton str_Source dans le dossier str_Destination ; un jeton déjà là n'est remplacé que si bln_Remplacer.</summary>
        public sParametres Move(string str_Source, string str_Destination, bool bln_Remplacer)
        {
            sParametres p = new sParametres();
            p.PathDossierAppli = str_Destination;
            p.CodeProduit = Path.GetFileNameWithoutExtension(str_Source);
            if (!File.Exists(str_Source)) return Erreur(p, ERR_INTROUVABLE, "Jeton introuvable : " + str_Source);
            if (!Directory.Exists(str_Destination)) return Erreur(p, ERR_INTROUVABLE, "Dossier introuvable : " + str_Destination);
            string existant = FichierJeton.Trouver(str_Destination, p.CodeProduit);
            if (existant != null)
            {
                if (!bln_Remplacer) return Erreur(p, ERR_EXISTE, "Un jeton existe déjà : " + existant);
                File.Delete(existant);
            }
            try
            {
                File.Move(str_Source, Path.Combine(str_Destination, Path.GetFileName(str_Source)));
            }
            catch (Exception ex)
            {
                return Erreur(p, ERR_ECRITURE, ex.Message);
            }
            return Erreur(p, 0, "");
        }
        #endregion

        #region "Codes"
        /// <summary>Code de modification calculé par l'éditeur : ce remplaçant n'en produit aucun (chaîne vide, refus).</summary>
        public string GenererCode(bool bln_Crypter, string str_MotDePasse, string str_Utilisateur, object etat, string str_NumMAJ,
                                  string str_Version, string str_DateLimite, object valeur, string str_NumSerie)
        {
            return "";
        }

        /// <summary>Applique un code de modification : ce remplaçant refuse tout code, le jeton reste tel quel.</summary>
        public sParametres Executer(TypeAction action, sParametres parametres)
        {
            if (string.IsNullOrWhiteSpace(parametres.CodeModification))
                return Erreur(parametres, ERR_PARAMETRES, "Aucun code de modification.");
            return Erreur(parametres, ERR_CODE_REFUSE, "Le code de modification est refusé.");
        }
        #endregion
    }

    /// <summary>Lecture et écriture d'un fichier jeton (.ejp) : une ligne « Nom=Valeur » par champ.</summary>
    internal static class FichierJeton
    {
        /// <summary>Le jeton du produit dans le dossier (sans tenir compte de la casse), ou null.</summary>
        public static string Trouver(string str_Dossier, string str_CodeProduit)
        {
            if (!Directory.Exists(str_Dossier)) return null;
            foreach (string f in Directory.GetFiles(str_Dossier, "*.ejp"))
                if (string.Equals(Path.GetFileNameWithoutExtension(f), str_CodeProduit, StringComparison.OrdinalIgnoreCase)) return f;
            return null;
        }

        public static void Ecrire(string str_Fichier, Protection.sParametres p, string str_Editeur)
        {
            CultureInfo ci = CultureInfo.InvariantCulture;
            File.WriteAllLines(str_Fichier, new[] {
                "Editeur=" + str_Editeur,
                "CodeProduit=" + p.CodeProduit,
                "Version=" + p.Version,
                "NumSerie=" + p.NumSerie,
                "NumMAJ=" + p.NumMAJ,
                "CodeModification=" + p.CodeModification,
                "EtatJeton=" + (int)p.EtatJeton,
                "ModeFonctionnement=" + (int)p.ModeFonctionnement,
                "DateLimite=" + p.DateLimite.ToString("o", ci),
                "NbsJourRestant=" + p.NbsJourRestant,
                "NbsUtilisation=" + p.NbsUtilisation,
                "Valeur=" + p.Valeur.ToString(ci)
            });
        }

        public static Dictionary<string, string> Lire(string str_Fichier)
        {
            Dictionary<string, string> champs = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            foreach (string ligne in File.ReadAllLines(str_Fichier))
            {
                int i = ligne.IndexOf('=');
                if (i > 0) champs[ligne.Substring(0, i)] = ligne.Substring(i + 1);
            }
            return champs;
        }
    }
}
