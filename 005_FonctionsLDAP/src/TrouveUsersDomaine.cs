/*
 * Finds the domain name for the current machine's Active Directory site, lists the domain's user
 * accounts, and creates new users. TrouveNomLDAP turns the site's distinguished name into a dotted
 * domain name. If that fails, it falls back to the site's first domain. ListeUsersDomaine uses
 * that name to search all person/user objects and copies selected attributes into UserTrouve
 * records. AjouterUser creates an account, sets its password and flags, then adds it to a named
 * group, reporting the outcome through ReponseCreateUser and m_str_MessageErreur. The Visual Basic
 * runtime's project error state is set and cleared around each caught exception.
 */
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
    /// <summary>
    /// Holds the message of the last failure in AjouterUser. It is written only on its error paths
    /// and is not reset after a successful call, so it can hold an older message.
    /// </summary>
    public string m_str_MessageErreur;
    /// <summary>
    /// Returns the domain name in dotted form, or an empty string if both lookups fail. When
    /// Blnsilence is false, the second failure is also shown in a message box.
    /// </summary>
    public string TrouveNomLDAP(bool Blnsilence = false)
    {
        string strNomDomaine;
        try
        {
            string distinguishedName = ActiveDirectorySite.GetComputerSite()
                .GetDirectoryEntry()
                .Properties["distinguishedName"]
                .Value
                .ToString();
            // InStr is 1-based and finds the first "DC=" component. For
            // "CN=X,CN=Sites,DC=corp,DC=example" it points at the first "DC=", so Mid from that
            // position plus 3 yields "corp,DC=example".
            int intDebutDC = Strings.InStr(
                distinguishedName,
                "DC=",
                CompareMethod.Binary
            );
            // Turns each remaining ",DC=" separator into a dot, so "corp,DC=example" becomes
            // "corp.example".
            strNomDomaine = Strings.Replace(
                Strings.Mid(
                    distinguishedName,
                    intDebutDC + 3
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
            try
            {
                // Fallback when the distinguished name cannot be read or parsed: takes the name of
                // the first domain listed for the computer's site.
                strNomDomaine = ActiveDirectorySite.GetComputerSite().Domains[0].Name;
                ProjectData.ClearProjectError();
            }
            catch (Exception ex2)
            {
                ProjectData.SetProjectError(ex2);
                if (!Blnsilence)
                {
                    Interaction.MsgBox(
                        ex2.Message,
                        MsgBoxStyle.Critical,
                        "Erreur dans la recherche du LDAP"
                    );
                }
                // An empty result is the failure signal that ListeUsersDomaine checks before
                // searching.
                strNomDomaine = "";
                ProjectData.ClearProjectError();
            }
        }
        return strNomDomaine;
    }

    /// <summary>
    /// Returns one UserTrouve per matching directory entry, in search order. It returns null when
    /// the domain name is empty, when the search finds nothing, or when the search itself throws.
    /// </summary>
    public UserTrouve[] ListeUsersDomaine(bool Blnsilence = false)
    {
        try
        {
            string strDomaine = TrouveNomLDAP(Blnsilence);
            if (Operators.CompareString(strDomaine, "", false) == 0)
            {
                return null;
            }
            UserTrouve[] arrUsers = null;
            SearchResultCollection searchResultCollection = new DirectorySearcher(
                new DirectoryEntry("LDAP://" + strDomaine)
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
                while (enumerator.MoveNext())
                {
                    DirectoryEntry directoryEntry = ((SearchResult)
                        enumerator.Current).GetDirectoryEntry();
                    // The array grows by exactly one slot per result while keeping earlier items.
                    // The last index therefore always refers to the entry being filled.
                    if (arrUsers == null)
                    {
                        arrUsers = new UserTrouve[1];
                    }
                    else
                    {
                        arrUsers = (UserTrouve[])
                            Utils.CopyArray(
                                arrUsers,
                                new UserTrouve[arrUsers.GetUpperBound(0) + 2]
                            );
                    }
                    // A failure while reading one entry's attributes is swallowed. The slot added
                    // for it stays in the array with whatever fields were filled before the
                    // failure, and the loop moves on.
                    try
                    {
                        // Each attribute is copied only when present, so missing values leave the
                        // struct field at its default (null for strings, DateTime.MinValue for
                        // DateEntree).
                        if (directoryEntry.Properties["SAMAccountName"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Account = Conversions.ToString(
                                directoryEntry.Properties["SAMAccountName"].Value
                            );
                        }
                        if (directoryEntry.Properties["description"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Description = Conversions.ToString(
                                directoryEntry.Properties["description"].Value
                            );
                        }
                        if (directoryEntry.Properties["cn"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Libelle = Conversions.ToString(
                                directoryEntry.Properties["CN"].Value
                            );
                        }
                        if (directoryEntry.Properties["sn"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Nom = Conversions.ToString(
                                directoryEntry.Properties["sn"].Value
                            );
                        }
                        if (directoryEntry.Properties["givenname"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Prenom = Conversions.ToString(
                                directoryEntry.Properties["givenname"].Value
                            );
                        }
                        if (directoryEntry.Properties["telephonenumber"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Telephone = Conversions.ToString(
                                directoryEntry.Properties["telephonenumber"].Value
                            );
                        }
                        if (directoryEntry.Properties["mobile"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Portable = Conversions.ToString(
                                directoryEntry.Properties["mobile"].Value
                            );
                        }
                        if (directoryEntry.Properties["mail"].Value != null)
                        {
                            arrUsers[arrUsers.GetUpperBound(0)].Email = Conversions.ToString(
                                directoryEntry.Properties["mail"].Value
                            );
                        }
                        if (directoryEntry.Properties["whencreated"].Value != null)
                        {
                            // whencreated is converted through the Visual Basic date conversion,
                            // so its value must be convertible to DateTime or this entry falls
                            // into the catch below.
                            arrUsers[arrUsers.GetUpperBound(0)].DateEntree = Conversions.ToDate(
                                directoryEntry.Properties["whencreated"].Value
                            );
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                }
            }
            finally
            {
                // Disposes the enumerator when it supports it, even if reading the results throws.
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
            return arrUsers;
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            if (!Blnsilence)
            {
                Interaction.MsgBox(
                    ex.Message,
                    MsgBoxStyle.Critical,
                    "Erreur dans la recherche des utilisateurs du domaine"
                );
            }
            ProjectData.ClearProjectError();
        }
        return null;
    }

    /// <summary>
    /// Creates the account in the current user's logon domain, not in the domain found by
    /// TrouveNomLDAP. The account name is used as the cn, SAMAccountName and sn.
    /// </summary>
    public ReponseCreateUser AjouterUser(
        ref string USER_NAME,
        string USER_DESCR,
        string USER_PWD,
        string USER_GROUP
    )
    {
        try
        {
            DirectoryEntry directoryEntry = new DirectoryEntry(
                "LDAP://" + Environment.UserDomainName
            );
            // The name is escaped so that characters such as commas cannot split the relative
            // distinguished name.
            DirectoryEntry entreeUtilisateur = directoryEntry.Children.Add(
                "cn=" + EchapperRdn(USER_NAME),
                "user"
            );
            entreeUtilisateur.Properties["SAMAccountName"].Add(USER_NAME);
            entreeUtilisateur.Properties["sn"].Add(USER_NAME);
            entreeUtilisateur.Properties["description"].Add(USER_DESCR);
            // The first commit creates the object in the directory, which has to happen before
            // SetPassword can be invoked on it.
            entreeUtilisateur.CommitChanges();
            entreeUtilisateur.Invoke("SetPassword", USER_PWD);
            // Combines the two flags as 0x200 | 0x10000 = 0x10200 (66048). This value replaces any
            // flags the new object already had, and a second commit saves it.
            entreeUtilisateur.Properties["userAccountControl"].Value = (int)(AccountControl.NORMAL_ACCOUNT | AccountControl.DONT_EXPIRE_PASSWORD);
            entreeUtilisateur.CommitChanges();
            // The group name is escaped for the filter, so a name containing "*" or parentheses
            // matches literally instead of changing the query.
            DirectorySearcher directorySearcher = new DirectorySearcher(directoryEntry)
            {
                Filter = "(&(objectCategory=Group)(CN=" + EchapperFiltre(USER_GROUP) + "))"
            };
            SearchResultCollection searchResultCollection = directorySearcher.FindAll();
            IEnumerator enumerator = default(IEnumerator);
            try
            {
                enumerator = ((IEnumerable)searchResultCollection).GetEnumerator();
                while (enumerator.MoveNext())
                {
                    SearchResult searchResult = (SearchResult)enumerator.Current;
                    // Only groups whose entry has a SAMAccountName receive the user. Every
                    // matching group gets the user, so a CN shared by several groups adds the user
                    // to each of them.
                    if (
                        searchResult.GetDirectoryEntry().Properties["SAMAccountName"].Value
                        != null
                    )
                    {
                        searchResult.GetDirectoryEntry().Invoke("Add", entreeUtilisateur.Path);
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
        catch (DirectoryServicesCOMException ex)
        {
            ProjectData.SetProjectError(ex);
            // This specific COM error code is reported as Deja_Existant without recording a
            // message. Any other directory error sets m_str_MessageErreur and returns Erreur.
            if (ex.ErrorCode == -2147019886)
            {
                ProjectData.ClearProjectError();
                return ReponseCreateUser.Deja_Existant;
            }
            m_str_MessageErreur = ex.Message;
            ProjectData.ClearProjectError();
            return ReponseCreateUser.Erreur;
        }
        catch (Exception ex)
        {
            ProjectData.SetProjectError(ex);
            m_str_MessageErreur = ex.Message;
            ProjectData.ClearProjectError();
            return ReponseCreateUser.Erreur;
        }
    }

    /// <summary>
    /// Prefixes a backslash to characters that have special meaning inside a relative distinguished
    /// name. It also escapes a leading '#' or space and a trailing space. For example, "Dupont,
    /// Jean" becomes "Dupont\, Jean", and " a " becomes "\ a\ ". Null or empty input is returned
    /// unchanged.
    /// </summary>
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

    /// <summary>
    /// Replaces the filter metacharacters backslash, '*', '(', ')' and NUL with a backslash and two
    /// hex digits, so "a*b" becomes "a\2ab". Other characters pass through, and null or empty input
    /// is returned unchanged.
    /// </summary>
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

    /// <summary>
    /// Bit flags for userAccountControl, combined with bitwise OR. Each value is a distinct power
    /// of two.
    /// </summary>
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

    /// <summary>
    /// One user as read by ListeUsersDomaine. Each field holds a single directory attribute:
    /// Account from SAMAccountName, Libelle from cn, Nom from sn, Prenom from givenname, Portable
    /// from mobile, and DateEntree from whencreated.
    /// </summary>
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

    /// <summary>
    /// Outcome of AjouterUser. Only Erreur comes with a message in m_str_MessageErreur.
    /// </summary>
    public enum ReponseCreateUser
    {
        Reussi,
        Deja_Existant,
        Erreur
    }
}
