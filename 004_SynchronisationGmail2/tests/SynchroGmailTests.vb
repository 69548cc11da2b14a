Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Google.Contacts
Imports Google.GData.Client
Imports Google.GData.Contacts
Imports Google.GData.Extensions
Imports Synchronisation_Gmail2

''' <summary>
''' S2 : la synchronisation des contacts Gmail (bouton "Synchroniser les Contacts" de FrmPrincipal),
''' sur le remplaçant de SQL Server et le compte local du remplaçant Google ; S5 pour sa fenêtre.
''' </summary>
Public Class SynchroGmailTests
    Inherits BaseSqlDeTest

#Region "Déclarations"
    ''' <summary>
    ''' Working folder returned by PreparerDossiersGoogle. Synchroniser makes it the current
    ''' directory for the whole click, which is how the window finds client_secret.json. The
    ''' connection-failure test deletes that file from this folder to make the login fail.
    ''' </summary>
    Private ReadOnly m_str_Travail As String
    ''' <summary>
    ''' Each XtraMessageBox raised during any Synchroniser call is captured here as "caption :
    ''' text". The list is never cleared between calls, so the first test's final count of 2 means
    ''' the second pass added nothing to the two messages from the first pass's label clicks.
    ''' </summary>
    Private ReadOnly m_str_Messages As New List(Of String)
    ''' <summary>
    ''' Filled only when Synchroniser is called with blnCliquerLibelles. It holds the temp log file
    ''' read right after the status label is clicked, and stays Nothing otherwise.
    ''' </summary>
    Private m_str_Journal As String
#End Region

#Region "Préparation"

    ''' <summary>Le compte Google local, le dossier de travail avec client_secret.json et les quatre contacts.</summary>
    Public Sub New()
        ' Runs before any row is inserted, so the folder exists for every test in the class.
        m_str_Travail = PreparerDossiersGoogle()

        ' A 2×2 PNG gives the first contact a non-empty Image, so the photo path of the
        ' synchronisation runs; the first test checks PhotoEtag for it. Every row also gets the
        ' same fixed past modification date, so each counts as last changed long before any pass.
        Dim image As Byte(), dateAncienne As New Date(2026, 1, 1)
        Using bmp As New Bitmap(2, 2), ms As New MemoryStream
            bmp.Save(ms, Imaging.ImageFormat.Png)
            image = ms.ToArray
        End Using
        ' Fully filled contact with Archive = 0. Its office phone, address, company and picture
        ' are the fields the first test reads back from Gmail.
        Executer("INSERT INTO CONTACT (Nom, Prenom, Affiche_Comme, Mail_1, Tel_Bureau, Rue_Bureau, CP_Bureau, Ville_Bureau, Societe, Image, Archive, DateModifInfosContactspourSynchro) VALUES ('DUPONT', 'Jean', 'DUPONT Jean', 'jean@dupont.fr', '0102030405', '1 rue Haute', '75001', 'Paris', 'Dupont SA', @p0, 0, @p1)", image, dateAncienne)
        ' Archive = 1, so it is left out by default: a default pass sends 3 contacts, while
        ' blnArchives sends 4 (3 + this one). Un-archiving it later makes the second pass create
        ' it.
        Executer("INSERT INTO CONTACT (Nom, Affiche_Comme, Archive, DateModifInfosContactspourSynchro) VALUES ('MARTIN', 'MARTIN Paul', 1, @p0)", dateAncienne)
        ' Two mails and a home phone for the two-way round trip. '#3#;' is the only category value
        ' among the four rows, so intCategorie:=3 selects this contact alone.
        Executer("INSERT INTO CONTACT (Nom, Affiche_Comme, Mail_1, Mail_2, Tel_Domicile, Societe, Fonction, Categories, Archive, DateModifInfosContactspourSynchro) VALUES ('DURAND', 'DURAND Marie', 'marie@durand.fr', 'marie@ancien.fr', '0144444444', 'Durand SARL', 'Gérante', '#3#;', 0, @p0)", dateAncienne)
        ' Archive NULL must count as not archived, since the first pass expects this contact in
        ' Gmail (3/3).
        Executer("INSERT INTO CONTACT (Nom, Affiche_Comme, Archive, DateModifInfosContactspourSynchro) VALUES ('LEROY', 'LEROY Luc', NULL, @p0)", dateAncienne)
        ' IdContact is taken by a SELECT on the name, so the test does not depend on the identity
        ' value. The Libelle of each of the two interlocutors later appears as the label of a
        ' Gmail e-mail.
        Executer("INSERT INTO CONTACT_INTERLOCUTEUR (Libelle, IdContact, Mail, Telephone) SELECT 'Sophie', IdContact, 'sophie@leroy.fr', '0611111111' FROM CONTACT WHERE Nom = 'LEROY'")
        Executer("INSERT INTO CONTACT_INTERLOCUTEUR (Libelle, IdContact, Mail) SELECT 'Marc', IdContact, 'marc@leroy.fr' FROM CONTACT WHERE Nom = 'LEROY'")
    End Sub

#End Region

#Region "Outils"

    ''' <summary>Le compte (son dossier local et le jeton de connexion enregistré), comme le README l'indique.</summary>
    Private Shared Function Compte(ByVal strLogin As String) As ContactsRequest
        ' The account is a folder named after the login under GOOGLE_STUB_DIR. It must exist, and
        ' the token must be set, before Synchroniser is called for that login.
        Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("GOOGLE_STUB_DIR"), strLogin))
        PoserJeton(strLogin)
        ' Client on the same local account as the window, used by the tests to read and change the
        ' Gmail side directly.
        Return New ContactsRequest(New RequestSettings("Valnenia", strLogin, ""))
    End Function

    ''' <summary>Les contacts du groupe "Valnenia" du compte, par nom affiché.</summary>
    Private Shared Function ContactsDuGroupe(ByVal cr As ContactsRequest) As Dictionary(Of String, Contact)
        ' Single throws if the group is missing or appears twice, so every caller also checks that
        ' exactly one group with that title exists.
        Dim groupe = cr.Get(Of Group)(New GroupsQuery(GroupsQuery.CreateGroupsUri("default"))).Entries.Single(Function(g) g.Title = "Valnenia")
        Dim cq As New ContactsQuery(ContactsQuery.CreateContactsUri("default")) With {.Group = groupe.Id}
        ' ToDictionary throws on a duplicate full name, so a pass that duplicated a contact would
        ' fail here rather than in an assertion.
        Return cr.Get(Of Contact)(cq).Entries.ToDictionary(Function(c) c.Name.FullName)
    End Function

    ''' <summary>
    ''' Database id stored on the Gmail contact as an extended property. Single fails if the
    ''' property is missing or repeated.
    ''' </summary>
    Private Shared Function IdValnenia(ByVal c As Contact) As String
        Return c.ExtendedProperties.Single(Function(p) p.Name = "IdValnenia").Value
    End Function

    ''' <summary>
    ''' Clique "Synchroniser les Contacts" avec ces options ; à la fin du fil de synchronisation,
    ''' lit la fenêtre, clique ses deux libellés si demandé (S5) et la ferme.
    ''' </summary>
    Private Function Synchroniser(ByVal strLogin As String, Optional ByVal intDelai As Integer = 0, Optional ByVal blnArchives As Boolean = False,
                                  Optional ByVal intCategorie As Integer = -1, Optional ByVal blnSupprimer As Boolean = False,
                                  Optional ByVal blnCliquerLibelles As Boolean = False) As String
        ' Each key becomes the parameter "OptionsGmail_" & key. intTimeout and the password are
        ' fixed, while the other values come from the optional arguments.
        Dim options As New Dictionary(Of String, Object) From {{"login", strLogin}, {"Password", "secret"}, {"Delai_Minutes_Entre_Synchro", intDelai}, {"intTimeout", 0},
            {"blnSynchroniserContactsArchives", blnArchives}, {"intCategorieValneniaASynchroniser", intCategorie}, {"blnSupprimerlesContactsValneniaDansGmail", blnSupprimer}}
        ' Previous values are saved before overwriting and written back in Finally, so one test's
        ' options never leak into the next.
        Dim anciennes = options.Keys.ToDictionary(Function(k) k, Function(k) Parametres()("OptionsGmail_" & k))
        For Each k In options.Keys
            Parametres()("OptionsGmail_" & k) = options(k)
        Next
        ' Stays Nothing if the timer never sees a finished synchronisation window.
        Dim strEtat As String = Nothing
        ' A WinForms Timer raises Tick on the UI thread through the message loop. The handler can
        ' therefore read controls and close the window without cross-thread calls.
        Dim minuterie As New Timer With {.Interval = 100}
        AddHandler minuterie.Tick,
            Sub()
                ' Ticks before the synchronisation window opens do nothing.
                Dim frm = Application.OpenForms.OfType(Of Synchronisation_Contact).FirstOrDefault
                If frm Is Nothing Then Exit Sub
                ' The worker thread is a private field of the window, read by reflection.
                Dim fil = CType(GetType(Synchronisation_Contact).GetField("m_Thread_SynchronisationGmail", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), Threading.Thread)
                ' An Unstarted thread also has IsAlive = False. Without the Unstarted test, a tick
                ' between the window opening and the thread starting would treat the
                ' synchronisation as already finished.
                If fil.ThreadState = Threading.ThreadState.Unstarted OrElse fil.IsAlive Then Exit Sub
                ' Stopped first so the remaining steps run once, even if the clicks or Close let
                ' further ticks through.
                minuterie.Stop()
                Dim libelle = frm.Controls.Find("lblInfosActionContacts", True)(0)
                Dim barre = CType(frm.Controls.Find("ProgressBarControl_GmailContacts", True)(0), ProgressBarControl)
                ' Example: label text + " " + EditValue + "/" + Maximum gives "… rapport) 3/3"
                ' when three contacts are sent.
                strEtat = libelle.Text & " " & barre.EditValue.ToString & "/" & barre.Properties.Maximum
                If blnCliquerLibelles Then
                    ' OnClick is protected, so it is invoked by reflection to raise Click exactly
                    ' as a user click would.
                    Dim clic = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
                    clic.Invoke(libelle, {EventArgs.Empty})
                    ' Read between the two clicks because the status label's Click handler writes
                    ' this log file in the temp folder.
                    m_str_Journal = File.ReadAllText(Path.Combine(Path.GetTempPath(), "Log_Sync_Contacts.txt"))
                    ' Second label. On a machine with no program to open links, this produces the
                    ' "Ouvrir Lien gmail" message captured by the handler.
                    clic.Invoke(frm.Controls.Find("LabelControlInfosCompteGmail", True)(0), {EventArgs.Empty})
                End If
                ' Closing the window lets the button click, and so Synchroniser, return.
                frm.Close()
            End Sub
        ' Replaces every message box with a recorder that answers OK, so no modal box can block
        ' the test.
        XtraMessageBox.Gestionnaire = Function(args)
                                          m_str_Messages.Add(args.Caption & " : " & args.Text)
                                          Return DialogResult.OK
                                      End Function
        ' Current directory restored in Finally.
        Dim strRepertoire As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = m_str_Travail
            ' The main form is disposed once the click has returned, that is after the timer
            ' closed the synchronisation window.
            Using frm As New FrmPrincipal
                frm.Show()
                ' Started before the click so it is already ticking when the synchronisation
                ' window appears.
                minuterie.Start()
                CType(frm.Controls.Find("BtnSynchroContact", True)(0), SimpleButton).PerformClick()
            End Using
        Finally
            ' Runs even when the click throws: the timer, directory, message handler and options
            ' are all put back.
            minuterie.Dispose()
            Environment.CurrentDirectory = strRepertoire
            XtraMessageBox.Gestionnaire = Nothing
            For Each k In anciennes.Keys
                Parametres()("OptionsGmail_" & k) = anciennes(k)
            Next
        End Try
        Return strEtat
    End Function

#End Region

    ''' <summary>
    ''' Première synchronisation : le compte, le groupe et les contacts non archivés (Archive à 0 ou NULL) avec leurs champs,
    ''' la barre et le journal ; puis une synchronisation dans les deux sens.
    ''' </summary>
    <Fact>
    Public Sub LaPremiereSynchroCreeLesContactsPuisLaSuivanteSynchroniseLesDeuxSens()
        ' Account and token created before the first pass.
        Dim cr = Compte("contacts.s2@gmail.com")

        ' Label clicks requested so the log and the two link messages are captured.
        Dim strEtat = Synchroniser("contacts.s2@gmail.com", blnCliquerLibelles:=True)

        ' 3/3: the Archive 0, 0 and NULL rows are sent, and the Archive 1 row is skipped.
        Assert.Equal("Synchronisation terminée (Cliquez ici pour visualiser le rapport) 3/3", strEtat)
        Dim contacts = ContactsDuGroupe(cr)
        ' Keys sorted because the dictionary order is not relied on.
        Assert.Equal({"DUPONT Jean", "DURAND Marie", "LEROY Luc"}, contacts.Keys.OrderBy(Function(s) s))
        Dim dupont = contacts("DUPONT Jean")
        ' The extended property holds IdContact as text.
        Assert.Equal(Executer("SELECT IdContact FROM CONTACT WHERE Nom = 'DUPONT'").ToString, IdValnenia(dupont))
        Assert.Equal("jean@dupont.fr", dupont.PrimaryEmail.Address)
        Assert.Equal("0102030405", dupont.PrimaryPhonenumber.Value)
        Assert.Equal("Paris", dupont.PostalAddresses.Single.City)
        Assert.Equal("Dupont SA", dupont.Organizations.Single.Name)
        ' A non-null photo ETag shows the image bytes were uploaded.
        Assert.NotNull(dupont.PhotoEtag)
        ' Each interlocutor with a mail becomes an e-mail entry labelled with its Libelle.
        Assert.Equal({"Marc", "Sophie"}, contacts("LEROY Luc").Emails.Select(Function(m) m.Label).OrderBy(Function(s) s))
        ' Kept to prove the second pass moves the last-synchronisation date forward.
        Dim datePremiere = CDate(Executer("SELECT LastmailUpdate FROM SYNCHRO_GMAIL WHERE Compte = 'contacts.s2@gmail.com'"))
        Assert.Contains("Création des contacts Valnenia dans Gmail", m_str_Journal)
        Assert.Contains("CREATION du contact Gmail :DUPONT Jean", m_str_Journal)
        Assert.Contains("Compte Gmail : contacts.s2@gmail.com", m_str_Journal)
        ' Sans programme d'ouverture (xdg-open) sur cette machine, Process.Start échoue et un message le dit.
        Assert.Equal({"Ouvrir Journal", "Ouvrir Lien gmail"}, m_str_Messages.Select(Function(m) m.Substring(0, m.IndexOf(" : "))))

        ' Un téléphone changé dans la base ; les e-mails, le téléphone et la fonction changés dans Gmail, un portable d'interlocuteur
        ' « Bureau (M) » ajouté ; un contact ajouté dans Gmail,
        ' le dernier contact de la base supprimé (son id n'est pas repris) et un contact désarchivé
        Executer("UPDATE CONTACT SET Tel_Bureau = '0999999999', DateModifInfosContactspourSynchro = @p0 WHERE Nom = 'DUPONT'", Now)
        ' Changes on the Gmail side go through cr.Update, as another client would make them.
        Dim durand = contacts("DURAND Marie")
        ' Primary mail maps to Mail_1 and the other mail to Mail_2, as checked after the pass.
        durand.Emails.Single(Function(m) m.Primary).Address = "marie.durand@exemple.fr"
        durand.Emails.Single(Function(m) Not m.Primary).Address = "m.durand@exemple.fr"
        ' The single phone comes back as Tel_Domicile.
        durand.Phonenumbers.Single.Value = "0155555555"
        ' A "Bureau (M)" label is expected to come back as an interlocutor "Bureau" holding only a
        ' mobile number.
        durand.Phonenumbers.Add(New PhoneNumber("0677777777") With {.Label = "Bureau (M)"})
        durand.Organizations.Single.Title = "Directrice"
        cr.Update(durand)
        ' Contact created only in Gmail. It joins the group by copying the href of an existing
        ' member's single membership.
        Dim anne As New Contact
        anne.Name.FullName = "BERNARD Anne"
        anne.Emails.Add(New EMail("anne@bernard.fr") With {.Primary = True, .Rel = ContactsRelationships.IsWork})
        anne.GroupMembership.Add(New GroupMembership With {.HRef = dupont.GroupMembership.Single.HRef})
        cr.Insert(New Uri(ContactsQuery.CreateContactsUri("default")), anne)
        ' All interlocutor rows go along with the contact, so that id is gone when the second pass
        ' runs.
        Executer("DELETE FROM CONTACT_INTERLOCUTEUR; DELETE FROM CONTACT WHERE Nom = 'LEROY'")
        ' Un-archived, so the second pass must now create it in Gmail.
        Executer("UPDATE CONTACT SET Archive = 0 WHERE Nom = 'MARTIN'")

        ' blnSupprimer makes a contact whose row was deleted disappear from the Gmail group.
        Synchroniser("contacts.s2@gmail.com", blnSupprimer:=True)

        contacts = ContactsDuGroupe(cr)
        ' Four contacts: one created from Gmail, one un-archived, two kept, and the deleted one
        ' removed.
        Assert.Equal({"BERNARD Anne", "DUPONT Jean", "DURAND Marie", "MARTIN Paul"}, contacts.Keys.OrderBy(Function(s) s))
        Assert.Equal("0999999999", contacts("DUPONT Jean").PrimaryPhonenumber.Value)
        Assert.Equal("marie.durand@exemple.fr", Executer("SELECT Mail_1 FROM CONTACT WHERE Nom = 'DURAND'"))
        Assert.Equal("m.durand@exemple.fr", Executer("SELECT Mail_2 FROM CONTACT WHERE Nom = 'DURAND'"))
        ' Two mails fill Mail_1 and Mail_2 only, and one phone fills Tel_Domicile only; the next
        ' slots stay NULL.
        Assert.Equal(DBNull.Value, Executer("SELECT Mail_3 FROM CONTACT WHERE Nom = 'DURAND'"))
        Assert.Equal("0155555555", Executer("SELECT Tel_Domicile FROM CONTACT WHERE Nom = 'DURAND'"))
        Assert.Equal(DBNull.Value, Executer("SELECT Tel_Domicile_2 FROM CONTACT WHERE Nom = 'DURAND'"))
        Assert.Equal("Directrice", Executer("SELECT Fonction FROM CONTACT WHERE Nom = 'DURAND'"))
        Assert.Equal("Durand SARL", Executer("SELECT Societe FROM CONTACT WHERE Nom = 'DURAND'"))
        Assert.Equal("0677777777", Executer("SELECT TelMobile FROM CONTACT_INTERLOCUTEUR WHERE Libelle = 'Bureau' AND Telephone IS NULL"))
        ' The contact created in Gmail gets a new row, and that row's id is written back to Gmail.
        Assert.Equal(Executer("SELECT IdContact FROM CONTACT WHERE Nom = 'BERNARD' AND Prenom = 'Anne'").ToString, IdValnenia(contacts("BERNARD Anne")))
        Assert.Equal(Executer("SELECT IdContact FROM CONTACT WHERE Nom = 'MARTIN'").ToString, IdValnenia(contacts("MARTIN Paul")))
        ' The second pass stored a later date than the first.
        Assert.True(CDate(Executer("SELECT LastmailUpdate FROM SYNCHRO_GMAIL WHERE Compte = 'contacts.s2@gmail.com'")) > datePremiere)
        ' No new messages, because the second pass clicked no labels.
        Assert.Equal(2, m_str_Messages.Count)
    End Sub

    ''' <summary>Un changement de la base fait moins de « délai » minutes après la passe précédente part vers Gmail.</summary>
    <Fact>
    Public Sub UnChangementPeuApresLaPassePrecedentePartVersGmail()
        Dim cr = Compte("proche.s2@gmail.com")
        ' First pass creates the contacts, so the second only updates.
        Synchroniser("proche.s2@gmail.com")
        ' The last pass is set to 10 minutes ago.
        Dim dateDerniere = Now.AddMinutes(-10)
        Executer("UPDATE SYNCHRO_GMAIL SET LastmailUpdate = @p0 WHERE Compte = 'proche.s2@gmail.com'", dateDerniere)
        ' Changed at −7 minutes, after the last pass. With a 5-minute delay, 10 minutes have
        ' elapsed since the last pass, so the pass is allowed and the change must go to Gmail.
        Executer("UPDATE CONTACT SET Tel_Bureau = '0988888888', DateModifInfosContactspourSynchro = @p0 WHERE Nom = 'DUPONT'", dateDerniere.AddMinutes(3))

        Synchroniser("proche.s2@gmail.com", intDelai:=5)

        Assert.Equal("0988888888", ContactsDuGroupe(cr)("DUPONT Jean").PrimaryPhonenumber.Value)
        ' The database keeps its own value instead of taking back the old one from Gmail.
        Assert.Equal("0988888888", Executer("SELECT Tel_Bureau FROM CONTACT WHERE Nom = 'DUPONT'"))
    End Sub

    ''' <summary>Un interlocuteur avec un fixe et un portable garde les deux après un aller-retour par Gmail.</summary>
    <Fact>
    Public Sub UnInterlocuteurGardeSonFixeEtSonPortableApresUnAllerRetour()
        Dim cr = Compte("interlocuteur.s2@gmail.com")
        ' An interlocutor with both a fixed phone and a mobile, on the contact edited below.
        Executer("INSERT INTO CONTACT_INTERLOCUTEUR (Libelle, IdContact, Telephone, TelMobile) SELECT 'Paul', IdContact, '0633333333', '0644444444' FROM CONTACT WHERE Nom = 'DURAND'")
        Synchroniser("interlocuteur.s2@gmail.com")
        Dim durand = ContactsDuGroupe(cr)("DURAND Marie")
        ' A Gmail-side change makes this contact travel back to the database on the second pass.
        durand.Organizations.Single.Title = "Directrice"
        cr.Update(durand)

        Synchroniser("interlocuteur.s2@gmail.com")

        ' Both numbers must still sit on the same interlocutor row.
        Assert.Equal("0633333333", Executer("SELECT Telephone FROM CONTACT_INTERLOCUTEUR WHERE Libelle = 'Paul' AND TelMobile = '0644444444'"))
    End Sub

    ''' <summary>Les options choisissent les contacts : les archivés avec l'option, la seule catégorie choisie.</summary>
    <Fact>
    Public Sub LesArchivesEtLaCategorieChoisissentLesContacts()
        Dim crArchives = Compte("archives.s2@gmail.com")
        ' 4 = the three non-archived rows plus the archived one.
        Synchroniser("archives.s2@gmail.com", blnArchives:=True)
        Assert.Equal(4, ContactsDuGroupe(crArchives).Count)

        Dim crCategorie = Compte("categorie.s2@gmail.com")
        ' Only the row whose Categories holds '#3#;' is sent.
        Synchroniser("categorie.s2@gmail.com", intCategorie:=3)
        Assert.Equal({"DURAND Marie"}, ContactsDuGroupe(crCategorie).Keys)
    End Sub

    ''' <summary>Une synchronisation dans le délai minimum est refusée avec son message, sans toucher au compte.</summary>
    <Fact>
    Public Sub UneSynchroDansLeDelaiEstRefusee()
        Dim cr = Compte("delai.s2@gmail.com")
        ' Last pass recorded just now, so a 5-minute delay has not elapsed.
        Executer("INSERT INTO SYNCHRO_GMAIL (Compte, LastmailUpdate) VALUES ('delai.s2@gmail.com', @p0)", Now)

        Synchroniser("delai.s2@gmail.com", intDelai:=5)

        ' The refusal message is the only box shown. Since no group was created, nothing was
        ' written to the account.
        Assert.Equal({"Synchronisation Gmail : Le délai écoulé depuis la dernière synchronisation est trop court." & vbCrLf & "Veuillez essayer ultérieurement ou diminuer le délai dans vos options."}, m_str_Messages)
        Assert.Empty(cr.Get(Of Group)(New GroupsQuery(GroupsQuery.CreateGroupsUri("default"))).Entries)
    End Sub

    ''' <summary>Sans client_secret.json, la connexion échoue : son message et le libellé d'erreur.</summary>
    <Fact>
    Public Sub SansFichierDeConnexionLaSynchroSArreteSurErreur()
        Compte("connexion.s2@gmail.com")
        ' Removed from the working folder that Synchroniser makes current.
        File.Delete(Path.Combine(m_str_Travail, "client_secret.json"))

        Dim strEtat = Synchroniser("connexion.s2@gmail.com")

        ' StartsWith because the progress suffix follows the label text.
        Assert.StartsWith("Erreur de connexion au service Gmail (Cliquez ici pour visualiser le rapport)", strEtat)
        Assert.Contains(m_str_Messages, Function(m) m.StartsWith("InitialiserConnexionGmail : ") AndAlso m.Contains("client_secret.json"))
    End Sub

End Class
