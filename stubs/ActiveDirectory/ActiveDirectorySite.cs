// Remplace System.DirectoryServices.ActiveDirectory.ActiveDirectorySite de .NET Framework (non implémenté
// sous Mono) : le site de l'ordinateur et son domaine viennent du fichier annuaire local (voir Annuaire.cs).
using System.Collections;

namespace System.DirectoryServices.ActiveDirectory
{
    public class ActiveDirectorySite
    {
        private readonly Annuaire m_Annuaire;

        private ActiveDirectorySite(Annuaire annuaire)
        {
            m_Annuaire = annuaire;
        }

        /// <summary>Le site de cet ordinateur ; sans fichier annuaire, l'ordinateur n'est dans aucun domaine.</summary>
        public static ActiveDirectorySite GetComputerSite()
        {
            Annuaire annuaire = Annuaire.Ouvrir()
                ?? throw new ActiveDirectoryObjectNotFoundException("L'ordinateur n'appartient à aucun site.");
            return new ActiveDirectorySite(annuaire);
        }

        /// <summary>L'objet du site : CN=site,CN=Sites,CN=Configuration,DC=…</summary>
        public DirectoryEntry GetDirectoryEntry()
        {
            return new DirectoryEntry("LDAP://" + m_Annuaire.NomDns + "/" + m_Annuaire.DnSite);
        }

        public DomainCollection Domains => new DomainCollection(new Domain(m_Annuaire.NomDns));
    }

    public class DomainCollection : ReadOnlyCollectionBase
    {
        internal DomainCollection(params Domain[] domaines)
        {
            InnerList.AddRange(domaines);
        }

        public Domain this[int index] => (Domain)InnerList[index];
    }

    public class Domain
    {
        internal Domain(string strNom)
        {
            Name = strNom;
        }

        public string Name { get; }
    }

    public class ActiveDirectoryObjectNotFoundException : Exception
    {
        internal ActiveDirectoryObjectNotFoundException(string message) : base(message)
        {
        }
    }
}
