Imports System.Windows.Forms
Imports Google.GData.Calendar
Imports Google.GData.Extensions
Public Class FrmPrincipal
    Public SkinenCours As String = ""
    
    Sub New()

        ' Cet appel est requis par le concepteur Windows Form.
        InitializeComponent()
        ' Bonus skins are registered before any skin name is applied.
        DevExpress.UserSkins.BonusSkins.Register()
        ' An empty name keeps the designer's skin.
        If Not SkinenCours = "" Then
            Me.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(SkinenCours)
        End If

        ' Tab headers are hidden, so the bubble bar is the only way to switch pages.
        XtraTabControlMain.ShowTabHeader = DevExpress.Utils.DefaultBoolean.False
        lblInfosActionContacts.Visible = False
        ProgressBarControl_GmailContacts.Visible = False
        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub
  
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    Private Sub BubbleBarGmail_ButtonClick(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleBarGmail.ButtonClick
        Dim BtnSender As DevComponents.DotNetBar.BubbleButton = DirectCast(sender, DevComponents.DotNetBar.BubbleButton)
        ' Buttons are matched by Name; any other button does nothing.
        Select Case BtnSender.Name
            Case BubbleButton_Contacts.Name
                XtraTabControlMain.SelectedTabPage = XtraTabPageContact

            Case BubbleButton_Calendrier.Name
                XtraTabControlMain.SelectedTabPage = XtraTabPageCalendrier

        End Select

    End Sub
  
End Class
