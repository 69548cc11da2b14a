' Runs a contact synchronisation in one of two modes, Gmail or Outlook, fixed when the form is
' built. The constructor creates both worker threads but does not start them, and the Load handler
' starts only the one matching the mode; in Gmail mode it first checks that a login and a password
' are filled in. Closing or cancelling the form only sets blnFermer, a flag shared with the code
' running on those threads. Clicking the actions label writes the accumulated
' StrDernierLogContacts text, under a header that depends on the mode, to a temporary file and
' opens it.
Imports System.Text
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Data.SqlClient
Imports System.Threading

Imports System.IO

Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler

Imports Google.GData.Client
Imports Google.GData.Contacts
Imports Google.GData.Extensions

Imports Google.Apis.People.v1
Imports Google.Apis.People.v1.Data


Partial Public Class Synchronisation_Contact

#Region "Déclarations"

    ''' <summary>
    ''' Defaults to GMail until the constructor replaces it; it picks the Load branch that runs and
    ''' the header written to the log.
    ''' </summary>
    Private mMondeModeSynchro As tModeSynchro = tModeSynchro.GMail

    Public ListeContactOutlook As Dst_Contacts = Nothing
    Private m_ThreadSynchronisation_Outlook As Thread

    Private m_bln_PeutAjouterContact As Boolean
    Private m_bln_PeutModifierContact As Boolean

    Private bln_SynchronisationContactOutlook As Boolean = False

    Private maSessionRedemption As Redemption.RDOSession


    Private oApp As Outlook.Application
    Private oNS As Outlook.NameSpace

    Private MesContacts As Dst_Contacts

    Private Shared Scopes As String() = New String() {PeopleService.Scope.Contacts}

    Private Shared ApplicationName As String = "Valnenia"

    Private _InformationsServeur As SqlConnection

    ''' <summary>
    ''' Bound to RafraichirAvancement in the constructor and created once for the life of the form.
    ''' </summary>
    Private RafraichirAvancementSynchronisation As Synchronisation_Contact.Synchronisation_Refresh

    ''' <summary>
    ''' Set by FormClosing and by the cancel button; in the code here it is only ever set to True,
    ''' never reset.
    ''' </summary>
    Private blnFermer As Boolean

    Private m_Thread_SynchronisationGmail As Thread

    ''' <summary>
    ''' Title prefixes, in this fixed order.
    ''' </summary>
    Public g_tbl_titre() As String = {"M.", "Mme", "Mlle", "Me", "Dr.", "Mgr", "MM.", "P.", "Pr.", "Sr"}

    Private LoginGmail As String
    Private PasswordGmail As String
    Private rs As RequestSettings
    Public service As Google.Apis.People.v1.PeopleService
    Private cr As Google.Contacts.ContactsRequest
    Private IdGroupeValnenia As String = ""

    Private RtfTmp As DevExpress.XtraRichEdit.RichEditControl = New DevExpress.XtraRichEdit.RichEditControl

    ''' <summary>
    ''' Date de la dernière synchronisation
    ''' </summary>
    ''' <remarks></remarks>
    Private m_DateDerniere_Synchro As DateTime

    ''' <summary>
    ''' Stays -1 unless the Gmail options give zero or more, as Load copies the value only in that
    ''' case.
    ''' </summary>
    Private m_IdCategorieValneniaASynchroniser As Integer = -1
    Private m_NbContactsValneniamodif As Integer = 0

    ''' <summary>
    ''' Starts at -1.
    ''' </summary>
    Private IdCompteEncours As Integer = -1

    ''' <summary>
    ''' Contient les informations des pramètres de synchronisation des contacts
    ''' </summary>
    ''' <remarks></remarks>
    Public mOptionsSynchroContactGmail As sOptionsSynchroContactGmail

#End Region

#Region "Constructeur"

    ''' <summary>
    ''' The skin is applied only for a non-empty name. Both threads are created here but not
    ''' started, and a Thread can be started only once, so another synchronisation needs a new form
    ''' instance.
    ''' </summary>
    Public Sub New(ByVal SkinEnCours As String, ByVal modeSynchro As tModeSynchro)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        If SkinEnCours <> "" Then
            Me.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(SkinEnCours)
        End If

        DevExpress.UserSkins.BonusSkins.Register()

        mMondeModeSynchro = modeSynchro


        ' Turns off DevExpress detection of cross-thread use of its data controllers, which the
        ' worker threads may touch.
        DevExpress.Data.CurrencyDataController.DisableThreadingProblemsDetection = True

        RafraichirAvancementSynchronisation = New Synchronisation_Contact.Synchronisation_Refresh(AddressOf RafraichirAvancement)

        m_ThreadSynchronisation_Outlook = New Thread(AddressOf Me.DemarrerSynchronisation_Outlook)

        m_Thread_SynchronisationGmail = New Thread(AddressOf Me.DemarrerSynchronisation_GMail)

    End Sub


#End Region

    Private Sub Synchronisation_Contact_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Select Case Me.mMondeModeSynchro

            Case tModeSynchro.GMail

                ' demarre la synchro Gmail
                If mOptionsSynchroContactGmail.intCategorieValneniaASynchroniser >= 0 Then
                    ' For example an option value of 3 becomes 3, while -1 leaves the field at -1.
                    m_IdCategorieValneniaASynchroniser = mOptionsSynchroContactGmail.intCategorieValneniaASynchroniser
                End If


                LoginGmail = mOptionsSynchroContactGmail.login
                PasswordGmail = mOptionsSynchroContactGmail.Password

                LabelControlInfosCompteGmail.Text = "Compte Gmail : " & mOptionsSynchroContactGmail.login

                ' VB compares Nothing as equal to String.Empty, so a missing login is caught by
                ' the first test before Trim runs; a login made only of spaces is caught by the
                ' second.
                If mOptionsSynchroContactGmail.login = String.Empty OrElse mOptionsSynchroContactGmail.login.Trim = "" Then
                    XtraMessageBox.Show("Veuillez saisir votre login de connexion à Gmail dans vos options utilisateurs.", "Synchronisation_Contact", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop)

                    ' Exit Sub after Close keeps the Gmail thread from starting when the login is
                    ' missing.
                    Me.Close()
                    Exit Sub
                End If

                If mOptionsSynchroContactGmail.Password = String.Empty OrElse mOptionsSynchroContactGmail.Password.Trim = "" Then
                    XtraMessageBox.Show("Veuillez saisir votre mot de passe de connexion à Gmail dans vos options utilisateurs.", "Synchronisation_Contact", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop)
                    ' Same exit path as for the login, so the thread starts only when both values
                    ' are present.
                    Me.Close()
                    Exit Sub
                End If

                ' Reached only after both checks have passed.
                m_Thread_SynchronisationGmail.Start()


            Case Synchronisation_Contact.tModeSynchro.Outlook
                ' demarre la synchro Outlook
                LabelControlTitre.Text() = "Synchronisation des Contacts Outlook  ..."
                Me.Icon = My.Resources.Resources.outlook_mac
                Me.LabelControlInfosCompteGmail.Visible = False

                ' Outlook mode has no credential check before its thread starts.
                m_ThreadSynchronisation_Outlook.Start()


        End Select

    End Sub


    ''' <summary>
    ''' Only raises the flag; closing is not cancelled and the worker threads are not joined here.
    ''' </summary>
    Private Sub Synchronisation_Contact_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        blnFermer = True
    End Sub

    Private Sub AnnulerSynchronisation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnuler.Click
        blnFermer = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Nothing to report until a synchronisation has filled StrDernierLogContacts.
    ''' </summary>
    Private Sub OuvrirRapportSynchronisation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInfosActionContacts.Click
        ' ouvrir rapport de synchronisation des contacts

        If StrDernierLogContacts Is Nothing Then Exit Sub

        Try
            ' The same temp file name is used each time, so a new report overwrites the previous
            ' one.
            Dim LogPath As String
            ' on construit le chemin d'accès du fichier Log
            LogPath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Log_Sync_Contacts.txt")
            'Ecrire dans le fichier
            Using LogWriter As New IO.StreamWriter(LogPath)
                LogWriter.WriteLine("---------------------------------------------------------------------------------")

                Select Case Me.mMondeModeSynchro
                    Case tModeSynchro.GMail
                        LogWriter.WriteLine("Journal de synchronisation des contacts Valnenia et Gmail")
                        LogWriter.WriteLine("Compte Gmail : " & LoginGmail)

                    Case tModeSynchro.Outlook
                        LogWriter.WriteLine("Journal de synchronisation des contacts Valnenia et Outlook")
                        LogWriter.WriteLine("Liste des dossiers à synchroniser : ")
                        ' The folder setting holds names separated by ';', and each one is written
                        ' on its own line; "A;B" gives two lines.
                        Dim lst_dossier() As String = Me.InformationsOutlook.strDossierASynchroniser.Split(";"c)
                        For Each Str_Dossier As String In lst_dossier
                            LogWriter.WriteLine(Str_Dossier)
                        Next


                End Select
                LogWriter.WriteLine("Date : " & CStr(Date.Now))
                LogWriter.WriteLine("---------------------------------------------------------------------------------")
                LogWriter.WriteLine("")
                ' The accumulated report text follows the header and the blank line.
                LogWriter.Write(StrDernierLogContacts.ToString)

                LogWriter.Close()

            End Using
            ' Ouvrir le fichier d'événement  

            Try

                Cursor.Current = Cursors.WaitCursor
                Dim MonProcess As New Process()
                ' The process is started from the text file path itself, so the file opens in
                ' whatever program is linked to that file type.
                Dim MonProcessStartInfo As New ProcessStartInfo(LogPath)
                MonProcess.StartInfo = MonProcessStartInfo
                MonProcess.Start()

            Catch ex As Exception
                ' Covers a failure to open the file once it has been written.
                XtraMessageBox.Show(ex.Message, "Ouvrir Journal", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally

                ' Restores the cursor whether or not the file opened.
                Cursor.Current = Cursors.Default
            End Try

        Catch ex As Exception
            ' Covers failures while writing the file, such as a missing folder setting in Outlook
            ' mode.
            XtraMessageBox.Show(ex.Message, "Ouvrir Journal", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private m_bln_premier_passage As Boolean = True

    ''' <summary>
    ''' Set true si détection d'une erreur bloquante(pour recup email)
    ''' </summary>
    ''' <remarks></remarks>
    Private m_bln_Au_moins_une_Erreur_Bloquante As Boolean = False

    ''' <summary>
    ''' Set true si la derniere action a rencontré un erreur
    ''' </summary>
    ''' <remarks></remarks>
    Private m_bln_Erreur_Sur_Derniere_Action As Boolean = False


    ''' <summary>
    ''' Stays Nothing until filled elsewhere; the report handler returns at once while it is
    ''' Nothing.
    ''' </summary>
    Private StrDernierLogContacts As StringBuilder

    Private AuthToken As String

End Class
