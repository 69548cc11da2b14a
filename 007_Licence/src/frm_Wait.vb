''' <summary>
''' Fenêtre d'attente affichée par SplashScreenManager pendant la lecture de la protection
''' </summary>
Public Class frm_Wait
    Inherits DevExpress.XtraWaitForm.WaitForm

#Region "Déclarations"
    ''' <summary>
    ''' Labels that mirror the caption and description passed in through SetCaption and
    ''' SetDescription.
    ''' </summary>
    Private lbl_Titre As DevExpress.XtraEditors.LabelControl
    Private lbl_Description As DevExpress.XtraEditors.LabelControl
#End Region

#Region "Constructeur"
    ''' <summary>
    ''' A borderless window, 300 by 70, that stays on top and is centred on the screen. It has no
    ''' taskbar entry, so only the two labels show.
    ''' </summary>
    Sub New()
        lbl_Titre = New DevExpress.XtraEditors.LabelControl()
        lbl_Description = New DevExpress.XtraEditors.LabelControl()

        lbl_Titre.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        lbl_Titre.SetBounds(12, 12, 276, 20)
        lbl_Titre.Text = "Veuillez patienter..."
        lbl_Description.SetBounds(12, 38, 276, 20)
        lbl_Description.Text = "Chargement"

        Me.ClientSize = New System.Drawing.Size(300, 70)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.Controls.Add(lbl_Titre)
        Me.Controls.Add(lbl_Description)
    End Sub
#End Region

#Region "Procédures"
    ''' <summary>
    ''' Calls the base first so WaitForm keeps its own caption, then copies the text onto the
    ''' visible label, which otherwise keeps "Veuillez patienter...".
    ''' </summary>
    Public Overrides Sub SetCaption(ByVal caption As String)
        MyBase.SetCaption(caption)
        lbl_Titre.Text = caption
    End Sub

    ''' <summary>
    ''' Same pattern for the second line, which starts as "Chargement".
    ''' </summary>
    Public Overrides Sub SetDescription(ByVal description As String)
        MyBase.SetDescription(description)
        lbl_Description.Text = description
    End Sub
#End Region

End Class
