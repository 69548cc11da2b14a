// Remplaçant de la bibliothèque Redemption (objets RDO sur MAPI, absente ici) : la session, les dossiers
// et les contacts passent par la banque du remplaçant d'Outlook (même fichier, mêmes dossiers). Un contact
// ouvert travaille sur sa copie ; Save l'enregistre (date de modification = maintenant) et réécrit le
// fichier, Delete l'en retire. Seuls les membres que la synchronisation appelle existent.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using Microsoft.Office.Interop.Outlook;

namespace Redemption
{
    #region "Enumérations"

    public enum rdoUserPropertyType
    {
        olText = 1
    }

    public enum rdoSensitivity
    {
        olPersonal = 1,
        olPrivate = 2,
        olConfidential = 3
    }

    #endregion

    #region "Session et dossiers"

    [ProgId("Redemption.RDOSession")]
    public class RDOSession
    {
        private Stockage m_Stockage;

        /// <summary>Ouvre la banque du profil (celle d'Outlook).</summary>
        public void Logon()
        {
            // Unlike Redemption's Logon, which logs on to a MAPI profile and accepts optional
            // profile arguments, this stub takes no arguments and just opens the store of the
            // Outlook stub. LoggedOn and GetFolderFromPath depend on this call having come first.
            m_Stockage = Stockage.Ouvrir();
        }

        public void Logoff()
        {
            m_Stockage = null;
        }

        public bool LoggedOn
        {
            get { return m_Stockage != null; }
        }

        /// <summary>Dossier par son chemin (\\Banque\Dossier\...) ; une erreur s'il n'existe pas.</summary>
        public RDOFolder GetFolderFromPath(string Path)
        {
            if (m_Stockage == null)
                throw new COMException("RDOSession : la session n'est pas ouverte (Logon).");
            DossierStocke dossier = m_Stockage.ChercherDossier(Path);
            if (dossier == null)
                throw new COMException("Dossier introuvable : " + Path);
            return new RDOFolder(m_Stockage, dossier);
        }
    }

    public class RDOFolder
    {
        private readonly Stockage m_Stockage;
        private readonly DossierStocke m_Dossier;

        internal RDOFolder(Stockage stockage, DossierStocke dossier)
        {
            m_Stockage = stockage;
            m_Dossier = dossier;
        }

        public RDOItems Items
        {
            get { return new RDOItems(m_Stockage, m_Dossier); }
        }
    }

    public class RDOItems : IEnumerable
    {
        private readonly Stockage m_Stockage;
        private readonly DossierStocke m_Dossier;

        internal RDOItems(Stockage stockage, DossierStocke dossier)
        {
            m_Stockage = stockage;
            m_Dossier = dossier;
        }

        /// <summary>Nouvel élément du dossier ; il n'y entre qu'au premier Save.</summary>
        public RDOContactItem Add(object Type)
        {
            string strClasse = Convert.ToString(Type, CultureInfo.InvariantCulture);
            // This stub accepts only message classes beginning with IPM.Contact and throws a
            // COMException for anything else, including a numeric item-type constant. Redemption's
            // Items.Add also creates other kinds of items.
            if (strClasse == null || !strClasse.StartsWith("IPM.Contact", StringComparison.OrdinalIgnoreCase))
                throw new COMException("Type d'élément non géré : " + strClasse);
            return new RDOContactItem(m_Stockage, m_Dossier, null, new ElementStocke { MessageClass = strClasse });
        }

        /// <summary>Parcourt un instantané du dossier : chaque élément est ouvert sur sa copie.</summary>
        public IEnumerator GetEnumerator()
        {
            return m_Stockage.ElementsDe(m_Dossier)
                             .Select(e => new RDOContactItem(m_Stockage, m_Dossier, e, e.Copier()))
                             .GetEnumerator();
        }
    }

    #endregion

    #region "Contact"

    public class RDOContactItem
    {
        internal const string NOM_IMAGE = "ContactPicture.jpg";

        private readonly Stockage m_Stockage;
        private readonly DossierStocke m_Dossier;
        private ElementStocke m_Origine;
        private readonly ElementStocke m_Element;

        internal RDOContactItem(Stockage stockage, DossierStocke dossier, ElementStocke origine, ElementStocke travail)
        {
            m_Stockage = stockage;
            m_Dossier = dossier;
            m_Origine = origine;
            m_Element = travail;
        }

        #region "Champs"

        public string FileAs { get { return Lire("FileAs"); } set { Ecrire("FileAs", value); } }
        public string LastName { get { return Lire("LastName"); } set { Ecrire("LastName", value); } }
        public string FirstName { get { return Lire("FirstName"); } set { Ecrire("FirstName", value); } }
        public string Title { get { return Lire("Title"); } set { Ecrire("Title", value); } }
        public string Department { get { return Lire("Department"); } set { Ecrire("Department", value); } }
        public string CompanyName { get { return Lire("CompanyName"); } set { Ecrire("CompanyName", value); } }
        public string OfficeLocation { get { return Lire("OfficeLocation"); } set { Ecrire("OfficeLocation", value); } }
        public string Profession { get { return Lire("Profession"); } set { Ecrire("Profession", value); } }
        public string HomeTelephoneNumber { get { return Lire("HomeTelephoneNumber"); } set { Ecrire("HomeTelephoneNumber", value); } }
        public string Home2TelephoneNumber { get { return Lire("Home2TelephoneNumber"); } set { Ecrire("Home2TelephoneNumber", value); } }
        public string BusinessTelephoneNumber { get { return Lire("BusinessTelephoneNumber"); } set { Ecrire("BusinessTelephoneNumber", value); } }
        public string Business2TelephoneNumber { get { return Lire("Business2TelephoneNumber"); } set { Ecrire("Business2TelephoneNumber", value); } }
        public string MobileTelephoneNumber { get { return Lire("MobileTelephoneNumber"); } set { Ecrire("MobileTelephoneNumber", value); } }
        public string BusinessFaxNumber { get { return Lire("BusinessFaxNumber"); } set { Ecrire("BusinessFaxNumber", value); } }
        public string OtherFaxNumber { get { return Lire("OtherFaxNumber"); } set { Ecrire("OtherFaxNumber", value); } }
        public string PrimaryTelephoneNumber { get { return Lire("PrimaryTelephoneNumber"); } set { Ecrire("PrimaryTelephoneNumber", value); } }
        public string Email1Address { get { return Lire("Email1Address"); } set { Ecrire("Email1Address", value); } }
        public string Email2Address { get { return Lire("Email2Address"); } set { Ecrire("Email2Address", value); } }
        public string Email3Address { get { return Lire("Email3Address"); } set { Ecrire("Email3Address", value); } }
        public string Email1AddressType { get { return Lire("Email1AddressType"); } set { Ecrire("Email1AddressType", value); } }
        public string WebPage { get { return Lire("WebPage"); } set { Ecrire("WebPage", value); } }
        public string BusinessAddressStreet { get { return Lire("BusinessAddressStreet"); } set { Ecrire("BusinessAddressStreet", value); } }
        public string HomeAddressStreet { get { return Lire("HomeAddressStreet"); } set { Ecrire("HomeAddressStreet", value); } }
        public string OtherAddressStreet { get { return Lire("OtherAddressStreet"); } set { Ecrire("OtherAddressStreet", value); } }
        public string BusinessAddressPostalCode { get { return Lire("BusinessAddressPostalCode"); } set { Ecrire("BusinessAddressPostalCode", value); } }
        public string HomeAddressPostalCode { get { return Lire("HomeAddressPostalCode"); } set { Ecrire("HomeAddressPostalCode", value); } }
        public string OtherAddressPostalCode { get { return Lire("OtherAddressPostalCode"); } set { Ecrire("OtherAddressPostalCode", value); } }
        public string BusinessAddressCity { get { return Lire("BusinessAddressCity"); } set { Ecrire("BusinessAddressCity", value); } }
        public string HomeAddressCity { get { return Lire("HomeAddressCity"); } set { Ecrire("HomeAddressCity", value); } }
        public string OtherAddressCity { get { return Lire("OtherAddressCity"); } set { Ecrire("OtherAddressCity", value); } }
        public string BusinessAddressState { get { return Lire("BusinessAddressState"); } set { Ecrire("BusinessAddressState", value); } }
        public string HomeAddressState { get { return Lire("HomeAddressState"); } set { Ecrire("HomeAddressState", value); } }
        public string OtherAddressState { get { return Lire("OtherAddressState"); } set { Ecrire("OtherAddressState", value); } }
        public string IMAddress { get { return Lire("IMAddress"); } set { Ecrire("IMAddress", value); } }
        public string RTFBody { get { return Lire("RTFBody"); } set { Ecrire("RTFBody", value); } }
        public string Categories { get { return Lire("Categories"); } set { Ecrire("Categories", value); } }

        /// <summary>Un champ jamais renseigné vaut Nothing.</summary>
        private string Lire(string strNom)
        {
            return m_Element.LireChamp(strNom);
        }

        private void Ecrire(string strNom, string strValeur)
        {
            m_Element.EcrireChamp(strNom, strValeur);
        }

        #endregion

        #region "Champs calculés"

        /// <summary>Vide tant que l'élément n'a pas été enregistré.</summary>
        public string EntryID
        {
            get { return m_Element.EntryID ?? ""; }
        }

        public DateTime LastModificationTime
        {
            get { return m_Element.LastModificationTime; }
        }

        /// <summary>Titre, prénom et nom séparés par des espaces.</summary>
        public string FullName
        {
            // In this stub FullName is read-only and is rebuilt on each read from Title, FirstName
            // and LastName. Outlook's FullName can also be set.
            get { return string.Join(" ", new[] { Title, FirstName, LastName }.Where(s => !string.IsNullOrWhiteSpace(s)).Select(s => s.Trim())); }
        }

        public string BusinessAddress
        {
            get { return Adresse(BusinessAddressStreet, BusinessAddressPostalCode, BusinessAddressCity, BusinessAddressState); }
        }

        public string HomeAddress
        {
            get { return Adresse(HomeAddressStreet, HomeAddressPostalCode, HomeAddressCity, HomeAddressState); }
        }

        /// <summary>
        /// L'adresse postale : celle que désigne le champ SelectedMailingAddress (1 domicile, 2 bureau, 3 autre),
        /// sinon la première renseignée parmi bureau, domicile, autre ; Nothing s'il n'y en a aucune.
        /// </summary>
        public string MailingAddress
        {
            get
            {
                string strAutre = Adresse(OtherAddressStreet, OtherAddressPostalCode, OtherAddressCity, OtherAddressState);
                switch (Lire("SelectedMailingAddress"))
                {
                    case "1": return HomeAddress;
                    case "2": return BusinessAddress;
                    case "3": return strAutre;
                }
                return BusinessAddress ?? HomeAddress ?? strAutre;
            }
        }

        /// <summary>Rue, puis "code postal ville", puis département, une ligne chacun ; Nothing si tout est vide.</summary>
        private static string Adresse(string strRue, string strCodePostal, string strVille, string strDepartement)
        {
            string strLigneVille = ((strCodePostal ?? "") + " " + (strVille ?? "")).Trim();
            var lignes = new[] { strRue, strLigneVille, strDepartement }.Where(s => !string.IsNullOrWhiteSpace(s)).ToArray();
            return lignes.Length == 0 ? null : string.Join("\r\n", lignes);
        }

        /// <summary>Le champ Sensitivity (nombre ou nom olPrivate...) ; 0 (normal) s'il est absent.</summary>
        public rdoSensitivity Sensitivity
        {
            get
            {
                string strValeur = Lire("Sensitivity");
                if (string.IsNullOrWhiteSpace(strValeur)) return 0;
                // In this stub Sensitivity is read-only. The stored text may be a number or a
                // case-insensitive name, and a value that is neither throws from Enum.Parse. The
                // enum here has no member for 0, the normal value that Outlook names olNormal.
                return (rdoSensitivity)Enum.Parse(typeof(rdoSensitivity), strValeur.Trim(), true);
            }
        }

        #endregion

        #region "Propriétés utilisateur, pièces jointes, image"

        public RDOUserProperties UserProperties
        {
            get { return new RDOUserProperties(m_Element); }
        }

        public RDOAttachments Attachments
        {
            get { return new RDOAttachments(m_Element); }
        }

        public bool HasPicture
        {
            get { return m_Element.PiecesJointes.Any(a => string.Equals(a.Nom, NOM_IMAGE, StringComparison.OrdinalIgnoreCase)); }
        }

        /// <summary>L'image du fichier devient la pièce jointe ContactPicture.jpg (la précédente est remplacée).</summary>
        public void AddPicture(string Path)
        {
            byte[] donnees = File.ReadAllBytes(Path);
            RemovePicture();
            m_Element.PiecesJointes.Add(new PieceJointeStockee { Nom = NOM_IMAGE, Donnees = donnees });
        }

        public void RemovePicture()
        {
            m_Element.PiecesJointes.RemoveAll(a => string.Equals(a.Nom, NOM_IMAGE, StringComparison.OrdinalIgnoreCase));
        }

        #endregion

        #region "Enregistrer, supprimer"

        public void Save()
        {
            m_Origine = m_Stockage.Enregistrer(m_Dossier, m_Origine, m_Element);
        }

        public void Delete()
        {
            m_Stockage.Supprimer(m_Dossier, m_Origine);
            m_Origine = null;
        }

        #endregion
    }

    #endregion

    #region "Propriétés utilisateur"

    public class RDOUserProperties
    {
        private readonly ElementStocke m_Element;

        internal RDOUserProperties(ElementStocke element)
        {
            m_Element = element;
        }

        /// <summary>La propriété de ce nom, Nothing si l'élément ne l'a pas.</summary>
        public RDOUserProperty this[string Name]
        {
            get
            {
                ProprieteStockee p = Chercher(Name);
                return p == null ? null : new RDOUserProperty(p);
            }
        }

        /// <summary>Ajoute la propriété (valeur vide) ; si elle existe déjà, c'est elle qui est rendue.</summary>
        public RDOUserProperty Add(string Name, rdoUserPropertyType Type)
        {
            ProprieteStockee p = Chercher(Name);
            if (p == null)
            {
                p = new ProprieteStockee { Nom = Name, Type = Type.ToString(), Valeur = "" };
                m_Element.ProprietesUtilisateur.Add(p);
            }
            return new RDOUserProperty(p);
        }

        public void Remove(string Name)
        {
            m_Element.ProprietesUtilisateur.RemoveAll(p => string.Equals(p.Nom, Name, StringComparison.OrdinalIgnoreCase));
        }

        private ProprieteStockee Chercher(string strNom)
        {
            return m_Element.ProprietesUtilisateur.FirstOrDefault(p => string.Equals(p.Nom, strNom, StringComparison.OrdinalIgnoreCase));
        }
    }

    public class RDOUserProperty
    {
        private readonly ProprieteStockee m_Propriete;

        internal RDOUserProperty(ProprieteStockee propriete)
        {
            m_Propriete = propriete;
        }

        /// <summary>Valeur texte (olText).</summary>
        public object Value
        {
            get { return m_Propriete.Valeur; }
            set { m_Propriete.Valeur = Convert.ToString(value, CultureInfo.InvariantCulture) ?? ""; }
        }
    }

    #endregion

    #region "Pièces jointes"

    public class RDOAttachments
    {
        private readonly ElementStocke m_Element;

        internal RDOAttachments(ElementStocke element)
        {
            m_Element = element;
        }

        public int Count
        {
            get { return m_Element.PiecesJointes.Count; }
        }

        /// <summary>La pièce jointe de ce nom ; une erreur si elle n'existe pas.</summary>
        public RDOAttachment this[string Index]
        {
            get
            {
                PieceJointeStockee a = m_Element.PiecesJointes.FirstOrDefault(x => string.Equals(x.Nom, Index, StringComparison.OrdinalIgnoreCase));
                if (a == null)
                    throw new COMException("Pièce jointe introuvable : " + Index);
                return new RDOAttachment(a);
            }
        }
    }

    public class RDOAttachment
    {
        private readonly PieceJointeStockee m_PieceJointe;

        internal RDOAttachment(PieceJointeStockee pieceJointe)
        {
            m_PieceJointe = pieceJointe;
        }

        public void SaveAsFile(string Path)
        {
            File.WriteAllBytes(Path, m_PieceJointe.Donnees);
        }
    }

    #endregion
}
