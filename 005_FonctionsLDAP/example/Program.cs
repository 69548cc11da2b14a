using System;

namespace FonctionsLDAP.Example
{
    /// <summary>
    /// Exemple d'appel de FonctionsLDAP comme le ferait un programme appelant (en mode silencieux, sans boîte de message).
    ///   liste                                   : le domaine (TrouveNomLDAP) et ses utilisateurs (ListeUsersDomaine)
    ///   ajoute &lt;nom&gt; &lt;description&gt; &lt;motdepasse&gt; : AjouterUser, sa réponse et m_str_MessageErreur
    /// L'annuaire est le fichier nommé par la variable d'environnement ANNUAIRE_LDAP.
    /// </summary>
    internal static class Program
    {
        private static int Main(string[] args)
        {
            TrouveUsersDomaine ldap = new TrouveUsersDomaine();
            if (args.Length == 1 && args[0] == "liste")
            {
                Console.WriteLine("Domaine : " + ldap.TrouveNomLDAP(true));
                TrouveUsersDomaine.UserTrouve[] users = ldap.ListeUsersDomaine(true);
                foreach (TrouveUsersDomaine.UserTrouve user in users ?? new TrouveUsersDomaine.UserTrouve[0])
                {
                    Console.WriteLine(string.Join(" | ", user.Account, user.Libelle, user.Nom, user.Prenom,
                        user.Description, user.Email, user.Telephone, user.Portable,
                        user.DateEntree.ToString("yyyy-MM-dd HH:mm")));
                }
                return 0;
            }
            if (args.Length == 4 && args[0] == "ajoute")
            {
                string strNom = args[1];
                TrouveUsersDomaine.ReponseCreateUser reponse = ldap.AjouterUser(ref strNom, args[2], args[3], "Administrateurs");
                Console.WriteLine(reponse);
                Console.WriteLine(ldap.m_str_MessageErreur);
                return reponse == TrouveUsersDomaine.ReponseCreateUser.Erreur ? 1 : 0;
            }
            Console.WriteLine("Usage : liste | ajoute <nom> <description> <motdepasse>");
            return 2;
        }
    }
}
