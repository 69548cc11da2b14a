' The main form switches between a contacts page and a calendar page from a bubble bar, and opens
' a modal Gmail contact synchronisation dialog set up from the application settings. The skin name
' in SkinenCours is applied here and also passed to that dialog. The contacts button copies the
' stored Gmail options into one structure and gives it, with the SQL connection string, to the
' dialog before showing it.
Imports System.Windows.Forms
Imports Google.GData.Calendar
Imports Google.GData.Extensions
Public Class FrmPrincipal
    Public SkinenCours As String = ""
    
    Sub New()

        ' Cet appel est requis par le concepteur Windows Form.
        InitializeComponent()
        ' The bonus skins are registered before any skin is set, so that their names can be found
        ' by SetSkinStyle.
        DevExpress.UserSkins.BonusSkins.Register()
        If Not SkinenCours = "" Then
            Me.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(SkinenCours)
        End If

        ' With the tab headers hidden, the bubble bar is the only way to change page.
        XtraTabControlMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        lblInfosActionContacts.Visible = False
        ProgressBarControl_GmailContacts.Visible = False
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub
  
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    Private Sub BubbleBarGmail_ButtonClick(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleBarGmail.ButtonClick
        ' DirectCast throws if the sender is not a BubbleButton.
        Dim BtnSender As DevComponents.DotNetBar.BubbleButton = DirectCast(sender, DevComponents.DotNetBar.BubbleButton)
        ' Buttons are matched by Name, so a button with any other name changes nothing.
        Select Case BtnSender.Name
            Case BubbleButton_Contacts.Name
                XtraTabControlMain.SelectedTabPage = XtraTabPageContact

            Case BubbleButton_Calendrier.Name
                XtraTabControlMain.SelectedTabPage = XtraTabPageCalendrier

        End Select

    End Sub

    ''' <summary>
    ''' Ouvre la synchronisation des contacts Gmail avec les options des paramètres du programme
    ''' </summary>
    Private Sub BtnSynchroContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSynchroContact.Click
        Dim FrmSynchroContact As New Synchronisation_Contact(SkinenCours, Synchronisation_Contact.tModeSynchro.GMail)
        Dim mesOptions As New Synchronisation_Contact.sOptionsSynchroContactGmail

        With My.Settings
            mesOptions.login = .OptionsGmail_login
            mesOptions.Password = .OptionsGmail_Password
            mesOptions.Delai_Minutes_Entre_Synchro = .OptionsGmail_Delai_Minutes_Entre_Synchro
            mesOptions.intTimeout = .OptionsGmail_intTimeout
            ' CType turns each stored photo setting into the image-transfer enumeration.
            mesOptions.ChargerPhotoDansGmail = CType(.OptionsGmail_ChargerPhotoDansGmail, Synchronisation_Contact.tOptionsTransfertImage)
            mesOptions.ChargerPhotoDansValnenia = CType(.OptionsGmail_ChargerPhotoDansValnenia, Synchronisation_Contact.tOptionsTransfertImage)
            mesOptions.blnAjouterlesContactsGmailDansValnenia = .OptionsGmail_blnAjouterlesContactsGmailDansValnenia
            mesOptions.blnSupprimerlesContactsValneniaDansGmail = .OptionsGmail_blnSupprimerlesContactsValneniaDansGmail
            mesOptions.blnSynchroniserContactsArchives = .OptionsGmail_blnSynchroniserContactsArchives
            mesOptions.blnSynchroniserInterlocuteurs = .OptionsGmail_blnSynchroniserInterlocuteurs
            mesOptions.intCategorieValneniaASynchroniser = .OptionsGmail_intCategorieValneniaASynchroniser
        End With

        ' The options and connection string are set before ShowDialog, so the dialog has them when
        ' it opens.
        FrmSynchroContact.mOptionsSynchroContactGmail = mesOptions
        FrmSynchroContact.ConnexionSql = My.Settings.Valnenia5ConnectionString
        ' ShowDialog with Me as owner blocks until the dialog is closed.
        FrmSynchroContact.ShowDialog(Me)
    End Sub

End Class
