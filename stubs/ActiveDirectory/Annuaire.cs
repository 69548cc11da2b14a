// Remplace le serveur Active Directory (aucun domaine ici) : un fichier annuaire XML local, nommé par la
// variable d'environnement ANNUAIRE_LDAP, tient le domaine (noms DNS et NetBIOS, site) et ses entrées.
//   <annuaire dns="cabinet.local" netbios="POSTE" site="Siege">
//     <entree><distinguishedName>CN=…,DC=cabinet,DC=local</distinguishedName><cn>…</cn>…</entree>
//   </annuaire>
// Chaque élément d'une entrée est un attribut LDAP ; un attribut à plusieurs valeurs se répète.
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Xml.Linq;

namespace System.DirectoryServices
{
    internal class Annuaire
    {
        #region Constantes
        public const string VARIABLE_ANNUAIRE = "ANNUAIRE_LDAP";
        public const int ERREUR_SERVEUR_INJOIGNABLE = unchecked((int)0x8007203A);
        public const int ERREUR_OBJET_EXISTANT = unchecked((int)0x80071392);
        public const int ERREUR_OBJET_INEXISTANT = unchecked((int)0x80072030);
        #endregion

        #region Variables
        private string m_str_Chemin;
        private XDocument m_xml_Document;
        #endregion

        #region Ouverture et enregistrement
        /// <summary>Ouvre le fichier annuaire nommé par la variable ; Nothing s'il n'y en a pas.</summary>
        public static Annuaire Ouvrir()
        {
            string str = Environment.GetEnvironmentVariable(VARIABLE_ANNUAIRE);
            if (string.IsNullOrEmpty(str) || !File.Exists(str))
            {
                return null;
            }
            return new Annuaire { m_str_Chemin = str, m_xml_Document = XDocument.Load(str) };
        }

        /// <summary>Ouvre l'annuaire du serveur nommé (nom DNS ou NetBIOS) ; sinon le serveur est injoignable.</summary>
        public static Annuaire OuvrirServeur(string strServeur)
        {
            Annuaire annuaire = Ouvrir();
            if (annuaire == null
                || !(string.Equals(strServeur, annuaire.NomDns, StringComparison.OrdinalIgnoreCase)
                     || string.Equals(strServeur, annuaire.NomNetBios, StringComparison.OrdinalIgnoreCase)))
            {
                throw new COMException("Le serveur n'est pas opérationnel.", ERREUR_SERVEUR_INJOIGNABLE);
            }
            return annuaire;
        }

        public void Enregistrer()
        {
            m_xml_Document.Save(m_str_Chemin);
        }
        #endregion

        #region Domaine
        public string NomDns => (string)m_xml_Document.Root.Attribute("dns") ?? "";
        public string NomNetBios => (string)m_xml_Document.Root.Attribute("netbios") ?? "";
        public string NomSite => (string)m_xml_Document.Root.Attribute("site") ?? "Default-First-Site-Name";

        /// <summary>cabinet.local donne DC=cabinet,DC=local.</summary>
        public string DnDomaine => string.Join(",", NomDns.Split('.').Select(s => "DC=" + s));

        public string DnSite => "CN=" + NomSite + ",CN=Sites,CN=Configuration," + DnDomaine;
        #endregion

        #region Entrées
        public IEnumerable<XElement> Entrees => m_xml_Document.Root.Elements("entree");

        public static IEnumerable<string> Valeurs(XElement entree, string strAttribut)
        {
            return entree.Elements()
                .Where(x => string.Equals(x.Name.LocalName, strAttribut, StringComparison.OrdinalIgnoreCase))
                .Select(x => x.Value);
        }

        public XElement TrouverEntree(string strDn)
        {
            return Entrees.FirstOrDefault(x => Valeurs(x, "distinguishedName")
                .Any(v => string.Equals(v, strDn, StringComparison.OrdinalIgnoreCase)));
        }

        public XElement TrouverParCn(string strCn)
        {
            return Entrees.FirstOrDefault(x => Valeurs(x, "cn")
                .Any(v => string.Equals(v, strCn, StringComparison.OrdinalIgnoreCase)));
        }

        public XElement AjouterEntree()
        {
            XElement entree = new XElement("entree");
            m_xml_Document.Root.Add(entree);
            return entree;
        }

        /// <summary>Remplace les valeurs d'un attribut de l'entrée.</summary>
        public static void EcrireAttribut(XElement entree, string strAttribut, IEnumerable<object> valeurs)
        {
            entree.Elements()
                .Where(x => string.Equals(x.Name.LocalName, strAttribut, StringComparison.OrdinalIgnoreCase))
                .Remove();
            foreach (object valeur in valeurs)
            {
                entree.Add(new XElement(strAttribut, EnTexte(valeur)));
            }
        }
        #endregion

        #region Types des valeurs
        /// <summary>Les dates LDAP (GeneralizedTime) et les entiers reviennent typés comme du vrai annuaire.</summary>
        public static object DeTexte(string strAttribut, string strValeur)
        {
            switch (strAttribut.ToLowerInvariant())
            {
                case "whencreated":
                case "whenchanged":
                    return DateTime.ParseExact(strValeur, "yyyyMMddHHmmss.0Z", CultureInfo.InvariantCulture,
                        DateTimeStyles.AssumeUniversal | DateTimeStyles.AdjustToUniversal);
                case "useraccountcontrol":
                    return int.Parse(strValeur, CultureInfo.InvariantCulture);
            }
            return strValeur;
        }

        public static string EnTexte(object valeur)
        {
            if (valeur is DateTime date)
            {
                return date.ToUniversalTime().ToString("yyyyMMddHHmmss.0Z", CultureInfo.InvariantCulture);
            }
            return Convert.ToString(valeur, CultureInfo.InvariantCulture);
        }
        #endregion

        #region Filtres LDAP
        /// <summary>Vrai si l'entrée répond au filtre : (a=b) ou (&amp;(a=b)(c=d)…).</summary>
        public static bool Correspond(XElement entree, string strFiltre)
        {
            string str = strFiltre.Trim();
            if (str.Length < 3 || str[0] != '(' || str[str.Length - 1] != ')')
            {
                throw new ArgumentException("Le filtre de recherche " + strFiltre + " n'est pas valide.");
            }
            str = str.Substring(1, str.Length - 2);
            // Only the & form is handled here. (|…) and (!…) reach the check below and are
            // rejected as invalid, although LDAP filters allow both.
            if (str.StartsWith("&"))
            {
                return DecouperFiltres(str.Substring(1), strFiltre).All(f => Correspond(entree, f));
            }
            int num = str.IndexOf('=');
            if (num <= 0 || str.IndexOf('(') >= 0)
            {
                throw new ArgumentException("Le filtre de recherche " + strFiltre + " n'est pas valide.");
            }
            string strAttribut = str.Substring(0, num);
            string strValeur = str.Substring(num + 1);
            // Matching is case-insensitive equality only. A * value is compared as literal text,
            // so the filter (objectClass=*) matches only entries holding the value *. An LDAP
            // server treats it as a presence test that matches every entry with the attribute.
            return Valeurs(entree, strAttribut).Any(v =>
                string.Equals(v, strValeur, StringComparison.OrdinalIgnoreCase)
                // objectCategory=Person désigne CN=Person,CN=Schema,… comme dans AD
                || (string.Equals(strAttribut, "objectCategory", StringComparison.OrdinalIgnoreCase)
                    && v.StartsWith("CN=" + strValeur + ",", StringComparison.OrdinalIgnoreCase)));
        }

        private static IEnumerable<string> DecouperFiltres(string str, string strFiltre)
        {
            List<string> liste = new List<string>();
            int niveau = 0, debut = 0;
            for (int i = 0; i < str.Length; i++)
            {
                if (str[i] == '(' && niveau++ == 0)
                {
                    debut = i;
                }
                else if (str[i] == ')' && --niveau == 0)
                {
                    liste.Add(str.Substring(debut, i - debut + 1));
                }
            }
            if (niveau != 0 || liste.Count == 0)
            {
                throw new ArgumentException("Le filtre de recherche " + strFiltre + " n'est pas valide.");
            }
            return liste;
        }
        #endregion
    }
}
