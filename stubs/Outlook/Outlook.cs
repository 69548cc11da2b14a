// Remplaçant de Microsoft.Office.Interop.Outlook (Outlook, programme hôte, absent ici) : l'application,
// l'espace MAPI et les dossiers de contacts, sur la banque locale de Stockage.cs. Seuls les membres que
// la synchronisation appelle existent.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;

namespace Microsoft.Office.Interop.Outlook
{
    #region "Enumérations"

    public enum OlDefaultFolders
    {
        olFolderContacts = 10
    }

    #endregion

    #region "Application et espace MAPI"

    /// <summary>Démarrer Outlook : la banque est (re)lue depuis son fichier.</summary>
    [ProgId("Outlook.Application")]
    public class Application
    {
        private readonly Stockage m_Stockage;

        public Application()
        {
            m_Stockage = Stockage.Ouvrir();
        }

        /// <summary>Seul l'espace "MAPI" existe.</summary>
        public NameSpace GetNamespace(string Type)
        {
            if (!string.Equals(Type, "MAPI", StringComparison.OrdinalIgnoreCase))
                throw new COMException("Espace de noms inconnu : " + Type);
            return new NameSpace(m_Stockage);
        }
    }

    public class NameSpace
    {
        private readonly Stockage m_Stockage;

        internal NameSpace(Stockage stockage)
        {
            m_Stockage = stockage;
        }

        /// <summary>La banque est locale : Outlook n'est jamais en mode hors connexion.</summary>
        public bool Offline
        {
            get { return false; }
        }

        /// <summary>Un seul profil, déjà ouvert : l'ouverture de session n'a rien à faire.</summary>
        public void Logon(object Profile, object Password, object ShowDialog, object NewSession)
        {
        }

        public MAPIFolder GetDefaultFolder(OlDefaultFolders FolderType)
        {
            if (FolderType != OlDefaultFolders.olFolderContacts)
                throw new COMException("Dossier par défaut non géré : " + FolderType);
            return new MAPIFolder(m_Stockage.ContactsParDefaut);
        }

        /// <summary>Les dossiers racines, un par banque.</summary>
        public Folders Folders
        {
            get { return new Folders(m_Stockage.Banques); }
        }
    }

    #endregion

    #region "Dossiers"

    public class MAPIFolder
    {
        internal readonly DossierStocke Dossier;

        internal MAPIFolder(DossierStocke dossier)
        {
            Dossier = dossier;
        }

        public string FolderPath
        {
            get { return Dossier.FolderPath; }
        }

        /// <summary>Le nom du dossier dans le carnet d'adresses ; une racine de banque n'y figure pas.</summary>
        public string AddressBookName
        {
            get { return Dossier.Parent == null ? null : Dossier.Nom; }
        }

        public Items Items
        {
            get { return new Items(Dossier); }
        }

        public Folders Folders
        {
            get { return new Folders(Dossier.SousDossiers); }
        }
    }

    /// <summary>Collection de dossiers, indexée à partir de 1 comme dans Outlook.</summary>
    public class Folders : IEnumerable
    {
        private readonly List<DossierStocke> m_lst_Dossiers;

        internal Folders(IEnumerable<DossierStocke> dossiers)
        {
            m_lst_Dossiers = dossiers.ToList();
        }

        public int Count
        {
            get { return m_lst_Dossiers.Count; }
        }

        public MAPIFolder this[int Index]
        {
            get
            {
                if (Index < 1 || Index > m_lst_Dossiers.Count)
                    throw new COMException("Index de dossier hors limites : " + Index);
                return new MAPIFolder(m_lst_Dossiers[Index - 1]);
            }
        }

        public IEnumerator GetEnumerator()
        {
            return m_lst_Dossiers.Select(d => new MAPIFolder(d)).GetEnumerator();
        }
    }

    /// <summary>Les éléments enregistrés d'un dossier.</summary>
    public class Items
    {
        private readonly DossierStocke m_Dossier;

        internal Items(DossierStocke dossier)
        {
            m_Dossier = dossier;
        }

        public int Count
        {
            get { return m_Dossier.Elements.Count; }
        }
    }

    #endregion
}
