// Remplaçant de Microsoft Outlook (programme hôte, absent ici) : la banque de dossiers de contacts
// qu'Outlook tient. Elle vit dans un fichier XML local dont le chemin est donné par la variable
// d'environnement OUTLOOK_FICHIER (à défaut <LocalApplicationData>/Outlook/Outlook.xml). Le fichier est
// chargé à l'ouverture d'Outlook (ou de la session Redemption) et réécrit à chaque Save / Delete d'un
// élément ; seul l'état enregistré d'un élément y est écrit, comme dans Outlook.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Xml.Linq;

[assembly: InternalsVisibleTo("Redemption")]

namespace Microsoft.Office.Interop.Outlook
{
    #region "Eléments stockés"

    /// <summary>Propriété utilisateur d'un élément (nom, type, valeur en texte).</summary>
    internal sealed class ProprieteStockee
    {
        internal string Nom;
        internal string Type;
        internal string Valeur;
    }

    /// <summary>Pièce jointe d'un élément (l'image d'un contact s'appelle ContactPicture.jpg).</summary>
    internal sealed class PieceJointeStockee
    {
        internal string Nom;
        internal byte[] Donnees;
    }

    /// <summary>Un élément contact : ses champs par nom de propriété Outlook, ses propriétés utilisateur, ses pièces jointes.</summary>
    internal sealed class ElementStocke
    {
        internal string EntryID;
        internal string MessageClass = "IPM.Contact";
        internal DateTime LastModificationTime;
        internal readonly Dictionary<string, string> Champs = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        internal readonly List<ProprieteStockee> ProprietesUtilisateur = new List<ProprieteStockee>();
        internal readonly List<PieceJointeStockee> PiecesJointes = new List<PieceJointeStockee>();

        internal string LireChamp(string strNom)
        {
            string strValeur;
            return Champs.TryGetValue(strNom, out strValeur) ? strValeur : null;
        }

        internal void EcrireChamp(string strNom, string strValeur)
        {
            if (strValeur == null) Champs.Remove(strNom); else Champs[strNom] = strValeur;
        }

        /// <summary>Copie complète : un objet ouvert travaille sur sa copie jusqu'au Save.</summary>
        internal ElementStocke Copier()
        {
            var e = new ElementStocke { EntryID = EntryID, MessageClass = MessageClass, LastModificationTime = LastModificationTime };
            foreach (var c in Champs) e.Champs[c.Key] = c.Value;
            foreach (var p in ProprietesUtilisateur) e.ProprietesUtilisateur.Add(new ProprieteStockee { Nom = p.Nom, Type = p.Type, Valeur = p.Valeur });
            foreach (var a in PiecesJointes) e.PiecesJointes.Add(new PieceJointeStockee { Nom = a.Nom, Donnees = (byte[])a.Donnees.Clone() });
            return e;
        }
    }

    /// <summary>Un dossier ; une racine de banque (Parent Nothing) porte le nom de la banque.</summary>
    internal sealed class DossierStocke
    {
        internal string Nom;
        internal DossierStocke Parent;
        internal bool ParDefaut;
        internal readonly List<DossierStocke> SousDossiers = new List<DossierStocke>();
        internal readonly List<ElementStocke> Elements = new List<ElementStocke>();

        /// <summary>Chemin Outlook : \\Banque\Dossier\Sous-dossier.</summary>
        internal string FolderPath
        {
            get { return Parent == null ? "\\\\" + Nom : Parent.FolderPath + "\\" + Nom; }
        }

        internal IEnumerable<DossierStocke> TousLesDossiers()
        {
            yield return this;
            foreach (var s in SousDossiers)
                foreach (var d in s.TousLesDossiers()) yield return d;
        }
    }

    #endregion

    #region "Banque (fichier)"

    internal sealed class Stockage
    {
        internal const string VARIABLE_FICHIER = "OUTLOOK_FICHIER";
        internal const string NOM_BANQUE_DEFAUT = "Dossiers personnels";
        internal const string NOM_DOSSIER_CONTACTS = "Contacts";

        private static readonly object s_Verrou = new object();
        private static Stockage s_Courant;

        private readonly string m_str_Chemin;
        private DateTime m_dte_EcritureFichier;
        private long m_lng_TailleFichier;

        internal readonly List<DossierStocke> Banques = new List<DossierStocke>();
        internal DossierStocke ContactsParDefaut;

        private Stockage(string strChemin)
        {
            m_str_Chemin = strChemin;
        }

        internal static string CheminFichier()
        {
            string strChemin = Environment.GetEnvironmentVariable(VARIABLE_FICHIER);
            if (string.IsNullOrWhiteSpace(strChemin))
                strChemin = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook", "Outlook.xml");
            return Path.GetFullPath(strChemin);
        }

        /// <summary>
        /// La banque partagée par Outlook et Redemption ; elle est relue si le fichier a changé sur le
        /// disque (ou si la variable désigne un autre fichier) depuis la dernière lecture / écriture.
        /// </summary>
        internal static Stockage Ouvrir()
        {
            lock (s_Verrou)
            {
                string strChemin = CheminFichier();
                if (s_Courant == null || s_Courant.m_str_Chemin != strChemin || s_Courant.FichierModifie())
                {
                    s_Courant = new Stockage(strChemin);
                    s_Courant.Charger();
                }
                return s_Courant;
            }
        }

        private bool FichierModifie()
        {
            var fi = new FileInfo(m_str_Chemin);
            if (!fi.Exists) return m_lng_TailleFichier != -1;
            return fi.LastWriteTimeUtc != m_dte_EcritureFichier || fi.Length != m_lng_TailleFichier;
        }

        private void NoterFichier()
        {
            var fi = new FileInfo(m_str_Chemin);
            m_dte_EcritureFichier = fi.Exists ? fi.LastWriteTimeUtc : DateTime.MinValue;
            m_lng_TailleFichier = fi.Exists ? fi.Length : -1;
        }

        #region "Lecture"

        private void Charger()
        {
            if (File.Exists(m_str_Chemin))
            {
                DateTime dteFichier = File.GetLastWriteTime(m_str_Chemin);
                XDocument doc = XDocument.Load(m_str_Chemin);
                foreach (XElement xBanque in doc.Root.Elements("Banque"))
                {
                    var racine = new DossierStocke { Nom = (string)xBanque.Attribute("Nom") ?? NOM_BANQUE_DEFAUT };
                    LireDossiers(xBanque, racine, dteFichier);
                    Banques.Add(racine);
                }
            }
            NoterFichier();

            // Le dossier Contacts par défaut : celui marqué ParDefaut, sinon "Contacts" de la première banque (créé s'il manque).
            ContactsParDefaut = Banques.SelectMany(b => b.TousLesDossiers()).FirstOrDefault(d => d.ParDefaut);
            if (ContactsParDefaut == null)
            {
                if (Banques.Count == 0) Banques.Add(new DossierStocke { Nom = NOM_BANQUE_DEFAUT });
                ContactsParDefaut = Banques[0].SousDossiers.FirstOrDefault(d => string.Equals(d.Nom, NOM_DOSSIER_CONTACTS, StringComparison.OrdinalIgnoreCase));
                if (ContactsParDefaut == null)
                {
                    ContactsParDefaut = new DossierStocke { Nom = NOM_DOSSIER_CONTACTS, Parent = Banques[0] };
                    Banques[0].SousDossiers.Add(ContactsParDefaut);
                }
                ContactsParDefaut.ParDefaut = true;
            }
        }

        private static void LireDossiers(XElement xParent, DossierStocke parent, DateTime dteFichier)
        {
            foreach (XElement xDossier in xParent.Elements("Dossier"))
            {
                var dossier = new DossierStocke
                {
                    Nom = (string)xDossier.Attribute("Nom"),
                    Parent = parent,
                    ParDefaut = string.Equals((string)xDossier.Attribute("ParDefaut"), "true", StringComparison.OrdinalIgnoreCase)
                };
                foreach (XElement xContact in xDossier.Elements("Contact"))
                    dossier.Elements.Add(LireElement(xContact, dteFichier));
                LireDossiers(xDossier, dossier, dteFichier);
                parent.SousDossiers.Add(dossier);
            }
        }

        private static ElementStocke LireElement(XElement xContact, DateTime dteFichier)
        {
            // Un élément sans EntryID en reçoit un ; sans date de modification, il prend celle du fichier.
            var e = new ElementStocke
            {
                EntryID = (string)xContact.Attribute("EntryID") ?? NouvelEntryID(),
                MessageClass = (string)xContact.Attribute("MessageClass") ?? "IPM.Contact"
            };
            string strDate = (string)xContact.Attribute("LastModificationTime");
            e.LastModificationTime = string.IsNullOrEmpty(strDate) ? dteFichier : DateTime.Parse(strDate, CultureInfo.InvariantCulture);

            foreach (XElement x in xContact.Elements())
            {
                switch (x.Name.LocalName)
                {
                    case "ProprieteUtilisateur":
                        e.ProprietesUtilisateur.Add(new ProprieteStockee { Nom = (string)x.Attribute("Nom"), Type = (string)x.Attribute("Type") ?? "olText", Valeur = x.Value });
                        break;
                    case "PieceJointe":
                        e.PiecesJointes.Add(new PieceJointeStockee { Nom = (string)x.Attribute("Nom"), Donnees = Convert.FromBase64String(x.Value.Trim()) });
                        break;
                    default:
                        e.Champs[x.Name.LocalName] = x.Value;
                        break;
                }
            }
            return e;
        }

        #endregion

        #region "Ecriture"

        private void Ecrire()
        {
            var racine = new XElement("Outlook");
            foreach (var banque in Banques)
            {
                var xBanque = new XElement("Banque", new XAttribute("Nom", banque.Nom));
                EcrireDossiers(xBanque, banque);
                racine.Add(xBanque);
            }
            string strDossier = Path.GetDirectoryName(m_str_Chemin);
            if (!string.IsNullOrEmpty(strDossier)) Directory.CreateDirectory(strDossier);
            new XDocument(racine).Save(m_str_Chemin);
            NoterFichier();
        }

        private static void EcrireDossiers(XElement xParent, DossierStocke parent)
        {
            foreach (var dossier in parent.SousDossiers)
            {
                var xDossier = new XElement("Dossier", new XAttribute("Nom", dossier.Nom));
                if (dossier.ParDefaut) xDossier.Add(new XAttribute("ParDefaut", "true"));
                foreach (var e in dossier.Elements)
                {
                    var xContact = new XElement("Contact",
                        new XAttribute("EntryID", e.EntryID),
                        new XAttribute("LastModificationTime", e.LastModificationTime.ToString("yyyy-MM-ddTHH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture)));
                    if (e.MessageClass != "IPM.Contact") xContact.Add(new XAttribute("MessageClass", e.MessageClass));
                    foreach (var c in e.Champs) xContact.Add(new XElement(c.Key, c.Value));
                    foreach (var p in e.ProprietesUtilisateur)
                        xContact.Add(new XElement("ProprieteUtilisateur", new XAttribute("Nom", p.Nom), new XAttribute("Type", p.Type), p.Valeur ?? ""));
                    foreach (var a in e.PiecesJointes)
                        xContact.Add(new XElement("PieceJointe", new XAttribute("Nom", a.Nom), Convert.ToBase64String(a.Donnees)));
                    xDossier.Add(xContact);
                }
                EcrireDossiers(xDossier, dossier);
                xParent.Add(xDossier);
            }
        }

        #endregion

        #region "Opérations"

        /// <summary>
        /// The EntryID here is a fixed prefix followed by a new random GUID in upper-case hex,
        /// unrelated to the folder or store, unlike Outlook, where the store provider assigns
        /// EntryIDs.
        /// </summary>
        internal static string NouvelEntryID()
        {
            return "00000000" + Guid.NewGuid().ToString("N").ToUpperInvariant();
        }

        /// <summary>Dossier par son FolderPath (\\Banque\Dossier\...), sans égard à la casse ; Nothing s'il n'existe pas.</summary>
        internal DossierStocke ChercherDossier(string strChemin)
        {
            if (strChemin == null) return null;
            strChemin = strChemin.Trim().TrimEnd('\\');
            if (!strChemin.StartsWith("\\\\")) strChemin = "\\\\" + strChemin.TrimStart('\\');
            lock (s_Verrou)
            {
                return Banques.SelectMany(b => b.TousLesDossiers())
                              .FirstOrDefault(d => string.Equals(d.FolderPath, strChemin, StringComparison.OrdinalIgnoreCase));
            }
        }

        /// <summary>
        /// Enregistre la copie de travail d'un élément : un nouvel élément entre dans son dossier avec un
        /// EntryID ; la date de modification devient maintenant ; le fichier est réécrit.
        /// </summary>
        internal ElementStocke Enregistrer(DossierStocke dossier, ElementStocke origine, ElementStocke travail)
        {
            // The store is held in memory and written back to one XML file on each Save, unlike
            // Outlook, which keeps items in its own data files or on a server.
            lock (s_Verrou)
            {
                if (origine == null || !dossier.Elements.Contains(origine))
                {
                    if (travail.EntryID == null) travail.EntryID = NouvelEntryID();
                    origine = new ElementStocke();
                    dossier.Elements.Add(origine);
                }
                travail.LastModificationTime = DateTime.Now;
                ElementStocke copie = travail.Copier();
                origine.EntryID = copie.EntryID;
                origine.MessageClass = copie.MessageClass;
                origine.LastModificationTime = copie.LastModificationTime;
                origine.Champs.Clear();
                foreach (var c in copie.Champs) origine.Champs[c.Key] = c.Value;
                origine.ProprietesUtilisateur.Clear();
                origine.ProprietesUtilisateur.AddRange(copie.ProprietesUtilisateur);
                origine.PiecesJointes.Clear();
                origine.PiecesJointes.AddRange(copie.PiecesJointes);
                Ecrire();
                return origine;
            }
        }

        /// <summary>Retire un élément enregistré de son dossier et réécrit le fichier.</summary>
        internal void Supprimer(DossierStocke dossier, ElementStocke origine)
        {
            lock (s_Verrou)
            {
                // The item is dropped from the store outright, unlike Outlook's Delete, which
                // moves an item out of an ordinary folder into the Deleted Items folder.
                if (origine != null && dossier.Elements.Remove(origine)) Ecrire();
            }
        }

        /// <summary>Instantané des éléments enregistrés d'un dossier, dans leur ordre (un Delete pendant le parcours ne le dérange pas).</summary>
        internal List<ElementStocke> ElementsDe(DossierStocke dossier)
        {
            lock (s_Verrou)
            {
                return dossier.Elements.ToList();
            }
        }

        #endregion
    }

    #endregion
}
