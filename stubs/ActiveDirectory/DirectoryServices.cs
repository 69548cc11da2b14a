// Remplace System.DirectoryServices (DirectoryEntry, DirectorySearcher, SearchResult…) de .NET Framework :
// ici aucun domaine n'existe ; les entrées sont lues et écrites dans le fichier annuaire local (voir Annuaire.cs).
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Text;
using System.Xml.Linq;

namespace System.DirectoryServices
{
    #region DirectoryEntry
    public class DirectoryEntry
    {
        private readonly string m_str_Chemin;
        private string m_str_Serveur;
        private string m_str_Dn;
        private PropertyCollection m_Proprietes;
        private bool m_bln_Nouvelle;

        public DirectoryEntry(string path)
        {
            m_str_Chemin = path;
        }

        /// <summary>Entrée nouvelle créée par Children.Add, écrite au premier CommitChanges.</summary>
        internal DirectoryEntry(string strServeur, string strDn, PropertyCollection proprietes)
        {
            m_str_Chemin = "LDAP://" + strServeur + "/" + strDn;
            m_str_Serveur = strServeur;
            m_str_Dn = strDn;
            m_Proprietes = proprietes;
            m_bln_Nouvelle = true;
        }

        public string Path => m_str_Chemin;

        public PropertyCollection Properties
        {
            get
            {
                Lier();
                return m_Proprietes;
            }
        }

        public DirectoryEntries Children
        {
            get
            {
                Lier();
                return new DirectoryEntries(this);
            }
        }

        internal string Serveur => m_str_Serveur;
        internal string Dn => m_str_Dn;

        #region Liaison
        /// <summary>LDAP://serveur[/dn] : ouvre le domaine du serveur puis lit l'entrée (comme la liaison ADSI, au premier accès).</summary>
        internal Annuaire Lier()
        {
            if (m_Proprietes != null)
            {
                return Annuaire.OuvrirServeur(m_str_Serveur);
            }
            string str = m_str_Chemin ?? "";
            if (!str.StartsWith("LDAP://", StringComparison.OrdinalIgnoreCase))
            {
                throw new COMException("Chemin ADsPath non valide : " + str, unchecked((int)0x80005000));
            }
            str = str.Substring(7);
            int num = str.IndexOf('/');
            m_str_Serveur = num < 0 ? str : str.Substring(0, num);
            Annuaire annuaire = Annuaire.OuvrirServeur(m_str_Serveur);
            m_str_Dn = num < 0 ? annuaire.DnDomaine : str.Substring(num + 1);
            m_Proprietes = new PropertyCollection();
            XElement entree = annuaire.TrouverEntree(m_str_Dn);
            if (entree != null)
            {
                foreach (XElement x in entree.Elements())
                {
                    m_Proprietes[x.Name.LocalName].Charger(Annuaire.DeTexte(x.Name.LocalName, x.Value));
                }
            }
            else if (string.Equals(m_str_Dn, annuaire.DnDomaine, StringComparison.OrdinalIgnoreCase)
                || string.Equals(m_str_Dn, annuaire.DnSite, StringComparison.OrdinalIgnoreCase))
            {
                // la racine du domaine et l'objet du site ne sont pas tenus dans le fichier
                m_Proprietes["distinguishedName"].Charger(m_str_Dn);
            }
            else
            {
                m_Proprietes = null;
                throw new DirectoryServicesCOMException(Annuaire.ERREUR_OBJET_INEXISTANT,
                    "Il n'existe pas d'objet de ce type sur le serveur.");
            }
            return annuaire;
        }
        #endregion

        #region Écriture
        public void CommitChanges()
        {
            Annuaire annuaire = Lier();
            XElement entree;
            if (m_bln_Nouvelle)
            {
                string strCn = Convert.ToString(m_Proprietes["cn"].Value);
                // Any entry in the file with the same cn blocks the new one. In Active Directory
                // the same cn may exist in different containers; only the full distinguished name
                // must be unique.
                if (annuaire.TrouverEntree(m_str_Dn) != null || annuaire.TrouverParCn(strCn) != null)
                {
                    throw new DirectoryServicesCOMException(Annuaire.ERREUR_OBJET_EXISTANT, "L'objet existe déjà.");
                }
                m_Proprietes["whenCreated"].Value = DateTime.UtcNow;
                entree = annuaire.AjouterEntree();
                m_bln_Nouvelle = false;
            }
            else
            {
                entree = annuaire.TrouverEntree(m_str_Dn)
                    ?? throw new DirectoryServicesCOMException(Annuaire.ERREUR_OBJET_INEXISTANT,
                        "Il n'existe pas d'objet de ce type sur le serveur.");
            }
            foreach (PropertyValueCollection valeurs in m_Proprietes.Modifiees())
            {
                Annuaire.EcrireAttribut(entree, valeurs.Nom, valeurs.Liste);
                valeurs.Modifiee = false;
            }
            annuaire.Enregistrer();
        }

        /// <summary>Méthodes ADSI : SetPassword (utilisateur) et Add (membre d'un groupe), écrites aussitôt.</summary>
        public object Invoke(string methodName, params object[] args)
        {
            Annuaire annuaire = Lier();
            try
            {
                XElement entree = m_bln_Nouvelle ? null : annuaire.TrouverEntree(m_str_Dn);
                if (entree == null)
                {
                    throw new DirectoryServicesCOMException(Annuaire.ERREUR_OBJET_INEXISTANT,
                        "Il n'existe pas d'objet de ce type sur le serveur.");
                }
                switch (methodName.ToLowerInvariant())
                {
                    case "setpassword":
                        // unicodePwd ne se relit pas : le fichier n'en garde que l'empreinte SHA-256
                        using (SHA256 sha = SHA256.Create())
                        {
                            string strEmpreinte = Convert.ToBase64String(
                                sha.ComputeHash(Encoding.Unicode.GetBytes(Convert.ToString(args[0]))));
                            Annuaire.EcrireAttribut(entree, "unicodePwd", new object[] { strEmpreinte });
                        }
                        break;
                    case "add":
                        DirectoryEntry membre = new DirectoryEntry(Convert.ToString(args[0]));
                        membre.Lier();
                        List<object> liste = Annuaire.Valeurs(entree, "member").Cast<object>().ToList();
                        if (liste.Any(v => string.Equals((string)v, membre.Dn, StringComparison.OrdinalIgnoreCase)))
                        {
                            throw new DirectoryServicesCOMException(Annuaire.ERREUR_OBJET_EXISTANT, "L'objet existe déjà.");
                        }
                        liste.Add(membre.Dn);
                        Annuaire.EcrireAttribut(entree, "member", liste);
                        m_Proprietes["member"].Charger(membre.Dn);
                        break;
                    default:
                        throw new COMException("Nom inconnu.", unchecked((int)0x80020006));
                }
                annuaire.Enregistrer();
                return null;
            }
            catch (COMException ex)
            {
                // comme ADSI : l'erreur de la méthode arrive dans une TargetInvocationException
                throw new TargetInvocationException(ex);
            }
        }
        #endregion
    }

    public class DirectoryEntries
    {
        private readonly DirectoryEntry m_Parent;

        internal DirectoryEntries(DirectoryEntry parent)
        {
            m_Parent = parent;
        }

        /// <summary>Prépare l'entrée « cn=… » sous le parent, avec les attributs que pose le serveur.</summary>
        public DirectoryEntry Add(string name, string schemaClassName)
        {
            Annuaire annuaire = m_Parent.Lier();
            string strDn = name + "," + m_Parent.Dn;
            int num = name.IndexOf('=');
            StringBuilder sbCn = new StringBuilder();
            for (int i = num + 1; i < name.Length; i++)
            {
                if (name[i] == '\\' && i + 1 < name.Length)
                {
                    i++;
                }
                sbCn.Append(name[i]);
            }
            bool blnUser = string.Equals(schemaClassName, "user", StringComparison.OrdinalIgnoreCase);
            PropertyCollection proprietes = new PropertyCollection();
            proprietes["cn"].Add(sbCn.ToString());
            proprietes["distinguishedName"].Add(strDn);
            foreach (string strClasse in blnUser
                ? new[] { "top", "person", "organizationalPerson", "user" }
                : new[] { "top", schemaClassName })
            {
                proprietes["objectClass"].Add(strClasse);
            }
            proprietes["objectCategory"].Add("CN=" + (blnUser ? "Person" : schemaClassName)
                + ",CN=Schema,CN=Configuration," + annuaire.DnDomaine);
            return new DirectoryEntry(m_Parent.Serveur, strDn, proprietes);
        }
    }
    #endregion

    #region Propriétés
    public class PropertyCollection
    {
        private readonly Dictionary<string, PropertyValueCollection> m_dic_Proprietes =
            new Dictionary<string, PropertyValueCollection>(StringComparer.OrdinalIgnoreCase);

        public PropertyValueCollection this[string propertyName]
        {
            get
            {
                if (!m_dic_Proprietes.TryGetValue(propertyName, out PropertyValueCollection valeurs))
                {
                    valeurs = new PropertyValueCollection(propertyName);
                    m_dic_Proprietes.Add(propertyName, valeurs);
                }
                return valeurs;
            }
        }

        public int Count => m_dic_Proprietes.Values.Count(v => v.Liste.Count > 0);

        public ICollection PropertyNames =>
            m_dic_Proprietes.Values.Where(v => v.Liste.Count > 0).Select(v => v.Nom).ToArray();

        internal IEnumerable<PropertyValueCollection> Modifiees() =>
            m_dic_Proprietes.Values.Where(v => v.Modifiee).ToList();
    }

    public class PropertyValueCollection
    {
        internal readonly string Nom;
        internal readonly List<object> Liste = new List<object>();
        internal bool Modifiee;

        internal PropertyValueCollection(string strNom)
        {
            Nom = strNom;
        }

        /// <summary>Nothing sans valeur, la valeur seule, ou un tableau s'il y en a plusieurs.</summary>
        public object Value
        {
            get => Liste.Count == 0 ? null : Liste.Count == 1 ? Liste[0] : Liste.ToArray();
            set
            {
                Liste.Clear();
                if (value is object[] tableau)
                {
                    Liste.AddRange(tableau);
                }
                else if (value != null)
                {
                    Liste.Add(value);
                }
                Modifiee = true;
            }
        }

        public int Add(object value)
        {
            Liste.Add(value);
            Modifiee = true;
            return Liste.Count - 1;
        }

        /// <summary>Valeur lue du fichier (pas une modification).</summary>
        internal void Charger(object value)
        {
            Liste.Add(value);
        }
    }
    #endregion

    #region Recherche
    public class DirectorySearcher
    {
        private readonly DirectoryEntry m_Racine;

        public DirectorySearcher(DirectoryEntry searchRoot)
        {
            m_Racine = searchRoot;
        }

        /// <summary>
        /// The default is the same as the library's. Here Annuaire.Correspond compares * as text,
        /// so a search keeping this filter finds only entries whose objectClass is literally *, not
        /// every object as on a real directory.
        /// </summary>
        public string Filter { get; set; } = "(objectClass=*)";

        /// <summary>Toutes les entrées sous la racine (sous-arbre) qui répondent au filtre.</summary>
        public SearchResultCollection FindAll()
        {
            Annuaire annuaire = m_Racine.Lier();
            List<SearchResult> liste = new List<SearchResult>();
            foreach (XElement entree in annuaire.Entrees)
            {
                string strDn = Annuaire.Valeurs(entree, "distinguishedName").FirstOrDefault() ?? "";
                if ((string.Equals(strDn, m_Racine.Dn, StringComparison.OrdinalIgnoreCase)
                     || strDn.EndsWith("," + m_Racine.Dn, StringComparison.OrdinalIgnoreCase))
                    && Annuaire.Correspond(entree, Filter))
                {
                    liste.Add(new SearchResult("LDAP://" + m_Racine.Serveur + "/" + strDn));
                }
            }
            return new SearchResultCollection(liste);
        }
    }

    public class SearchResult
    {
        private readonly string m_str_Chemin;

        internal SearchResult(string strChemin)
        {
            m_str_Chemin = strChemin;
        }

        public DirectoryEntry GetDirectoryEntry()
        {
            return new DirectoryEntry(m_str_Chemin);
        }
    }

    public class SearchResultCollection : IEnumerable
    {
        private readonly List<SearchResult> m_Liste;

        internal SearchResultCollection(List<SearchResult> liste)
        {
            m_Liste = liste;
        }

        /// <summary>
        /// Only enumeration is offered; the library's SearchResultCollection also has Count and an
        /// indexer.
        /// </summary>
        public IEnumerator GetEnumerator() => m_Liste.GetEnumerator();
    }
    #endregion

    #region Erreurs
    /// <summary>Erreur COM de l'annuaire ; ErrorCode porte le HRESULT (-2147019886 : l'objet existe déjà).</summary>
    public class DirectoryServicesCOMException : COMException
    {
        internal DirectoryServicesCOMException(int errorCode, string message) : base(message, errorCode)
        {
        }
    }
    #endregion
}
