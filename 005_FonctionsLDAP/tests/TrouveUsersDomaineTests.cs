/*
 * Tests TrouveUsersDomaine against an XML directory file written to the temp folder and named
 * through ANNUAIRE_LDAP. The file's dns and netbios attributes give the domain, and each entree
 * element is one directory object. The tests read the domain name and the user list, add accounts
 * to groups and check the reloaded file. They also cover the results when no file is set or the
 * file's NetBIOS name does not match.
 */
using System;
using System.IO;
using System.Linq;
using System.Xml.Linq;
using Xunit;

namespace FonctionsLDAP.Tests
{
    // Une seule classe : l'annuaire est désigné par une variable d'environnement du processus.
    public class TrouveUsersDomaineTests
    {
        /// <summary>
        /// The file holds a builtin Administrateurs group first and the user Marie Martin second.
        /// strNetBios sets the netbios attribute: L3 passes Environment.UserDomainName and its
        /// additions succeed, while the last test passes AUTRE and gets Erreur.
        /// </summary>
        private static string Annuaire(string strNetBios)
        {
            string str = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".xml");
            new XElement("annuaire", new XAttribute("dns", "cabinet.local"), new XAttribute("netbios", strNetBios),
                new XElement("entree",
                    new XElement("distinguishedName", "CN=Administrateurs,CN=Builtin,DC=cabinet,DC=local"),
                    new XElement("objectCategory", "CN=Group,CN=Schema,CN=Configuration,DC=cabinet,DC=local"),
                    new XElement("cn", "Administrateurs"), new XElement("sAMAccountName", "Administrateurs")),
                new XElement("entree",
                    new XElement("distinguishedName", "CN=Marie Martin,CN=Users,DC=cabinet,DC=local"),
                    new XElement("objectCategory", "CN=Person,CN=Schema,CN=Configuration,DC=cabinet,DC=local"),
                    new XElement("objectClass", "person"), new XElement("objectClass", "user"),
                    new XElement("cn", "Marie Martin"), new XElement("sAMAccountName", "mmartin"),
                    new XElement("sn", "Martin"), new XElement("givenName", "Marie"),
                    new XElement("mail", "marie@cabinet.local"), new XElement("whenCreated", "20230105083000.0Z")))
                .Save(str);
            // From here on, every TrouveUsersDomaine call in the process reads this file until the
            // variable changes again.
            Environment.SetEnvironmentVariable("ANNUAIRE_LDAP", str);
            return str;
        }

        [Fact]
        public void L1_L2_DomaineEtUtilisateurs()
        {
            Annuaire("POSTE");
            TrouveUsersDomaine ldap = new TrouveUsersDomaine();

            Assert.Equal("cabinet.local", ldap.TrouveNomLDAP(true));
            // Only the person entry comes back; the Administrateurs group entry is not listed as a
            // user.
            TrouveUsersDomaine.UserTrouve user = Assert.Single(ldap.ListeUsersDomaine(true));
            Assert.Equal("mmartin|Marie Martin|Martin|Marie|marie@cabinet.local",
                string.Join("|", user.Account, user.Libelle, user.Nom, user.Prenom, user.Email));
            // DateTime equality ignores Kind, so this only requires whenCreated 20230105083000.0Z
            // to come back as 08:30 with no shift to local time.
            Assert.Equal(new DateTime(2023, 1, 5, 8, 30, 0), user.DateEntree);
        }

        [Fact]
        public void L3_AjouteUtilisateurMembreDesAdministrateurs()
        {
            string str = Annuaire(Environment.UserDomainName);
            TrouveUsersDomaine ldap = new TrouveUsersDomaine();
            string strNom = "Luc Petit";

            Assert.Equal(TrouveUsersDomaine.ReponseCreateUser.Reussi, ldap.AjouterUser(ref strNom, "Comptable", "Secret1!", "Administrateurs"));
            Assert.Contains(ldap.ListeUsersDomaine(true), u => u.Account == "Luc Petit" && u.Description == "Comptable");
            XElement[] entrees = XDocument.Load(str).Root.Elements("entree").ToArray();
            // entrees[0] is the Administrateurs group. The new account is its member, written as a
            // cn= name under the domain root, not under CN=Users.
            Assert.Equal("cn=Luc Petit,DC=cabinet,DC=local", (string)entrees[0].Element("member"));
            // entrees[2] is the new user, added after the two seeded entries. Its
            // userAccountControl must be written as 66048.
            Assert.Equal("66048", (string)entrees[2].Element("userAccountControl"));
            // A unicodePwd element shows the password was set; the file keeps a digest, not the
            // text.
            Assert.NotNull(entrees[2].Element("unicodePwd"));

            // un autre groupe demandé : le compte y entre, pas chez les Administrateurs
            XDocument doc = XDocument.Load(str);
            // Comptables becomes the fourth entry, index 3, which the check below relies on.
            doc.Root.Add(new XElement("entree", new XElement("distinguishedName", "CN=Comptables,CN=Users,DC=cabinet,DC=local"),
                new XElement("objectCategory", "CN=Group,CN=Schema,CN=Configuration,DC=cabinet,DC=local"),
                new XElement("cn", "Comptables"), new XElement("sAMAccountName", "Comptables")));
            doc.Save(str);
            string strNom2 = "Anne Roux";
            Assert.Equal(TrouveUsersDomaine.ReponseCreateUser.Reussi, ldap.AjouterUser(ref strNom2, "", "Secret1!", "Comptables"));
            entrees = XDocument.Load(str).Root.Elements("entree").ToArray();
            // Single checks that Administrateurs did not gain Anne Roux as a second member.
            Assert.Equal("cn=Luc Petit,DC=cabinet,DC=local", (string)entrees[0].Elements("member").Single());
            Assert.Equal("cn=Anne Roux,DC=cabinet,DC=local", (string)entrees[3].Element("member"));

            // le même nom une seconde fois
            Assert.Equal(TrouveUsersDomaine.ReponseCreateUser.Deja_Existant, ldap.AjouterUser(ref strNom, "Comptable", "x", ""));
        }

        [Fact]
        public void SansAnnuaireOuDomaineInjoignable()
        {
            // Null removes the variable, so no file is found: the domain name is "" and the user
            // list is null.
            Environment.SetEnvironmentVariable("ANNUAIRE_LDAP", null);
            TrouveUsersDomaine ldap = new TrouveUsersDomaine();
            Assert.Equal("", ldap.TrouveNomLDAP(true));
            Assert.Null(ldap.ListeUsersDomaine(true));

            // le domaine de ce poste n'est pas celui du fichier
            Annuaire("AUTRE");
            string strNom = "Luc Petit";
            // ldap was created before the file existed; the call still reads the file named by the
            // variable and returns Erreur, with the text in m_str_MessageErreur.
            Assert.Equal(TrouveUsersDomaine.ReponseCreateUser.Erreur, ldap.AjouterUser(ref strNom, "", "x", ""));
            Assert.Equal("Le serveur n'est pas opérationnel.", ldap.m_str_MessageErreur);
        }
    }
}
