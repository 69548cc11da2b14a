using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.DirectoryServices;
using System.DirectoryServices.ActiveDirectory;
using System.Text;

namespace FonctionsLDAP;

public class TrouveUsersDomaine
{
    public string m_str_MessageErreur;
    public string TrouveNomLDAP(bool Blnsilence = false)
    {
        string str;
        try
        {
            string distinguishedName = ActiveDirectorySite.GetComputerSite()
                .GetDirectoryEntry()
                .Properties["distinguishedName"]
                .Value
                .ToString();
            int num2 = Strings.InStr(
                distinguishedName,
                "DC=",
                CompareMethod.Binary
            );
            str = Strings.Replace(
                Strings.Mid(
                    distinguishedName,
                    num2 + 3
                ),
                ",DC=",
                ".",
                1,
                -1,
                CompareMethod.Binary
            );
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            Exception ex4 = ex;
            try
            {
                str = ActiveDirectorySite.GetComputerSite().Domains[0].Name;
                ProjectData.ClearProjectError();
            }
            catch (Exception ex5)
            {
                ProjectData.SetProjectError(ex5);
                Exception ex8 = ex5;
                if (!Blnsilence)
                {
                    Interaction.MsgBox(
                        ex8.Message,
                        MsgBoxStyle.Critical,
                        "Erreur dans la recherche du LDAP"
                    );
                }
                str = "";
                ProjectData.ClearProjectError();
            }
        }
        return str;
    }

    public UserTrouve[] ListeUsersDomaine(bool Blnsilence = false)
    {
        try
        {
            string text = TrouveNomLDAP(Blnsilence);
            if (Operators.CompareString(text, "", false) == 0)
            {
                return null;
            }
            UserTrouve[] array = null;
            SearchResultCollection searchResultCollection = new DirectorySearcher(
                new DirectoryEntry("LDAP://" + text)
            )
            {
                Filter = new StringBuilder()
                    .Append("(&(objectCategory=Person)(objectClass=user))")
                    .ToString()
            }.FindAll();
            IEnumerator enumerator = default(IEnumerator);
            try
            {
                enumerator = ((IEnumerable)searchResultCollection).GetEnumerator();
                while (((IEnumerator)enumerator).MoveNext())
                {
                    DirectoryEntry directoryEntry = ((SearchResult)
                        ((IEnumerator)enumerator).Current).GetDirectoryEntry();
                    if (array == null)
                    {
                        array = new UserTrouve[1];
                    }
                    else
                    {
                        array = (UserTrouve[])
                            Utils.CopyArray(
                                (Array)array,
                                (Array)new UserTrouve[array.GetUpperBound(0) + 1 + 1]
                            );
                    }
                    string[] array2 = new string[directoryEntry.Properties.Count + 1];
                    directoryEntry.Properties.PropertyNames.CopyTo(array2, 0);
                    try
                    {
                        if (directoryEntry.Properties["SAMAccountName"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Account = Conversions.ToString(
                                directoryEntry.Properties["SAMAccountName"].Value
                            );
                        }
                        if (directoryEntry.Properties["description"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Description = Conversions.ToString(
                                directoryEntry.Properties["description"].Value
                            );
                        }
                        if (directoryEntry.Properties["cn"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Libelle = Conversions.ToString(
                                directoryEntry.Properties["CN"].Value
                            );
                        }
                        if (directoryEntry.Properties["sn"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Nom = Conversions.ToString(
                                directoryEntry.Properties["sn"].Value
                            );
                        }
                        if (directoryEntry.Properties["givenname"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Prenom = Conversions.ToString(
                                directoryEntry.Properties["givenname"].Value
                            );
                        }
                        if (directoryEntry.Properties["telephonenumber"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Telephone = Conversions.ToString(
                                directoryEntry.Properties["telephonenumber"].Value
                            );
                        }
                        if (directoryEntry.Properties["mobile"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Portable = Conversions.ToString(
                                directoryEntry.Properties["mobile"].Value
                            );
                        }
                        if (directoryEntry.Properties["mail"].Value != null)
                        {
                            array[array.GetUpperBound(0)].Email = Conversions.ToString(
                                directoryEntry.Properties["mail"].Value
                            );
                        }
                        if (directoryEntry.Properties["whencreated"].Value != null)
                        {
                            array[array.GetUpperBound(0)].DateEntree = Conversions.ToDate(
                                directoryEntry.Properties["whencreated"].Value
                            );
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        Exception ex5 = ex;
                        ProjectData.ClearProjectError();
                    }
                }
            }
            finally
            {
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
            return array;
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            Exception ex7 = ex;
            if (!Blnsilence)
            {
                Interaction.MsgBox(
                    ex7.Message,
                    MsgBoxStyle.Critical,
                    "Erreur dans la recherche des utilisateurs du domaine"
                );
            }
            ProjectData.ClearProjectError();
        }
        return null;
    }

    public ReponseCreateUser AjouterUser(
        ref string USER_NAME,
        string USER_DESCR,
        string USER_PWD,
        string USER_GROUP
    )
    {
        try
        {
            string text = "";
            DirectoryEntry directoryEntry = new DirectoryEntry(
                "LDAP://" + Environment.UserDomainName
            );
            DirectoryEntry directoryEntry2 = directoryEntry.Children.Add(
                "cn=" + EchapperRdn(USER_NAME + text),
                "user"
            );
            directoryEntry2.Properties["SAMAccountName"].Add(USER_NAME + text);
            directoryEntry2.Properties["sn"].Add(USER_NAME + text);
            directoryEntry2.Properties["description"].Add(USER_DESCR);
            directoryEntry2.CommitChanges();
            directoryEntry2.Invoke("SetPassword", USER_PWD);
            directoryEntry2.Properties["userAccountControl"].Value = 66048;
            directoryEntry2.CommitChanges();
            DirectorySearcher directorySearcher = new DirectorySearcher(directoryEntry)
            {
                Filter = "(&(objectCategory=Group)(CN=" + EchapperFiltre(USER_GROUP) + "))"
            };
            SearchResultCollection searchResultCollection = directorySearcher.FindAll();
            IEnumerator enumerator = default(IEnumerator);
            try
            {
                enumerator = ((IEnumerable)searchResultCollection).GetEnumerator();
                while (((IEnumerator)enumerator).MoveNext())
                {
                    SearchResult searchResult = (SearchResult)((IEnumerator)enumerator).Current;
                    if (
                        searchResult.GetDirectoryEntry().Properties["SAMAccountName"].Value
                        != null
                    )
                    {
                        searchResult.GetDirectoryEntry().Invoke("Add", directoryEntry2.Path);
                    }
                }
            }
            finally
            {
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
            return ReponseCreateUser.Reussi;
        }
        catch (DirectoryServicesCOMException ex2)
        {
            ProjectData.SetProjectError(ex2);
            DirectoryServicesCOMException ex5 = ex2;
            if (ex5.ErrorCode == -2147019886)
            {
                ReponseCreateUser result = ReponseCreateUser.Deja_Existant;
                ProjectData.ClearProjectError();
                return result;
            }
            m_str_MessageErreur = ex5.Message;
            ReponseCreateUser result2 = ReponseCreateUser.Erreur;
            ProjectData.ClearProjectError();
            return result2;
        }
        catch (Exception ex6)
        {
            ProjectData.SetProjectError(ex6);
            Exception ex9 = ex6;
            m_str_MessageErreur = ex9.Message;
            ReponseCreateUser result3 = ReponseCreateUser.Erreur;
            ProjectData.ClearProjectError();
            return result3;
        }
    }

    private static string EchapperRdn(string valeur)
    {
        if (string.IsNullOrEmpty(valeur))
        {
            return valeur;
        }
        StringBuilder sb = new StringBuilder();
        for (int i = 0; i < valeur.Length; i++)
        {
            char c = valeur[i];
            if ("\\,+\"<>;=/".IndexOf(c) >= 0
                || (i == 0 && (c == '#' || c == ' '))
                || (i == valeur.Length - 1 && c == ' '))
            {
                sb.Append('\\');
            }
            sb.Append(c);
        }
        return sb.ToString();
    }

    private static string EchapperFiltre(string valeur)
    {
        if (string.IsNullOrEmpty(valeur))
        {
            return valeur;
        }
        StringBuilder sb = new StringBuilder();
        foreach (char c in valeur)
        {
            switch (c)
            {
                case '\\': sb.Append("\\5c"); break;
                case '*': sb.Append("\\2a"); break;
                case '(': sb.Append("\\28"); break;
                case ')': sb.Append("\\29"); break;
                case '\0': sb.Append("\\00"); break;
                default: sb.Append(c); break;
            }
        }
        return sb.ToString();
    }

    public enum AccountControl
    {
        SCRIPT = 1,
        ACCOUNTDISABLE = 2,
        HOMEDIR_REQUIRED = 8,
        LOCKOUT = 0x10,
        PASSWD_NOTREQD = 0x20,
        PASSWD_CANT_CHANGE = 0x40,
        ENCRYPTED_TEXT_PWD_ALLOWED = 0x80,
        TEMP_DUPLICATE_ACCOUNT = 0x100,
        NORMAL_ACCOUNT = 0x200,
        INTERDOMAIN_TRUST_ACCOUNT = 0x800,
        WORKSTATION_TRUST_ACCOUNT = 0x1000,
        SERVER_TRUST_ACCOUNT = 0x2000,
        DONT_EXPIRE_PASSWORD = 0x10000,
        MNS_LOGON_ACCOUNT = 0x20000,
        SMARTCARD_REQUIRED = 0x40000,
        TRUSTED_FOR_DELEGATION = 0x80000,
        NOT_DELEGATED = 0x100000,
        USE_DES_KEY_ONLY = 0x200000,
        DONT_REQ_PREAUTH = 0x400000,
        PASSWORD_EXPIRED = 0x800000,
        TRUSTED_TO_AUTH_FOR_DELEGATION = 0x1000000
    }

    public struct UserTrouve
    {
        public string Account;
        public string Libelle;
        public string Nom;
        public string Prenom;
        public string Description;
        public string Email;
        public string Telephone;
        public string Portable;
        public DateTime DateEntree;
    }

    public enum ReponseCreateUser
    {
        Reussi,
        Deja_Existant,
        Erreur
    }
}
