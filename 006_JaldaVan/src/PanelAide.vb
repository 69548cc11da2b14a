' A help and "about" panel that fills its labels with application metadata and passes its button
' clicks up to the hosting form as events. The licence button is the exception: it starts an
' external program itself. Setting Logiciel saves the product name in the user settings and
' rewrites every caption and tooltip that mentions it. Afficher_Guide, Afficher_Aide and
' Demonstration show, hide or enable single buttons. Only the host decides what the raised events
' do.
Imports System.Windows.Forms

Imports DevComponents.DotNetBar


Public Class PanelAide

#Region "Add handles methods UI"

    Public Event Ouvrir_Aide()
    Public Event Lancer_Guide()
    ''' <summary>
    ''' TypeAssistance carries a tAssistance member converted to Integer (0, 1 or 2), so the handler
    ''' must interpret the raw number.
    ''' </summary>
    Public Event Lancer_Assistance(TypeAssistance As Integer)
    Public Event Check_Update()
    Public Event Send_Mail()

#End Region

#Region "enum"
    ''' <summary>
    ''' These numeric values are the contract with Lancer_Assistance subscribers; renumbering them
    ''' changes what the host receives.
    ''' </summary>
    Private Enum tAssistance As Integer
        NTR_Support = 0
        Net_Viewer = 1
        Team_Viewer = 2
    End Enum
#End Region

#Region "constructor"
    Public Sub New()
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call. 
        SetStyle(ControlStyles.UserPaint, True)
        ' With UserPaint, this makes all painting happen in WM_PAINT into an off-screen buffer,
        ' which reduces flicker when the panel redraws.
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)

        'mise en page 
        AppCopyrightLabel.Text = ReplaceTokens(AppCopyrightLabel.Text)
        ' The suffix reflects the bitness of the running process, not of the operating system, so
        ' a 32-bit process on 64-bit Windows shows " (32 bits)".
        AppVersionLabel.Text = ReplaceTokens(AppVersionLabel.Text) & IIf(Environment.Is64BitProcess, " (64 bits)", " (32 bits)")
        AppDescriptionLabel.Text = ReplaceTokens(AppDescriptionLabel.Text)
    End Sub
#End Region

#Region "var privée"
    Private m_bln_Afficher_Guide As Boolean
    Private m_bln_Afficher_Aide As Boolean
#End Region

#Region "propriétés"

    ''' <summary>
    ''' True enables the update button and False disables it; with no getter, the current state can
    ''' only be read from the button itself.
    ''' </summary>
    Public WriteOnly Property Demonstration As Boolean
        Set(value As Boolean)
            ButtonItemMaj.Enabled = value
        End Set
    End Property

    Public Property Logiciel As String
        Get
            ' Reading from My.Settings means the name survives restarts only if the settings are
            ' saved elsewhere.
            Return My.Settings.logiciel
        End Get
        Set(value As String)
            My.Settings.logiciel = value
            ' Only "CRC" changes the history file name; setting "CRC" and then another name leaves
            ' HistoriqueCRC.xml in place.
            If value = "CRC" Then
                HistoriqueVersions1.NomFichierHisto = "HistoriqueCRC.xml"
            End If
            lbl_Apropos.Text = String.Format("A propos de {0}", value)
            SuperTooltip_Frmaccueil.SetSuperTooltip(ButtonItemAide, New SuperTooltipInfo("Fichier d'aide ", "", String.Format("Cliquez ici pour afficher l'aide de {0}.", value), Nothing, Nothing, eTooltipColor.Gray))
            ' The captions contain DotNetBar text markup; {0} is replaced by the product name in
            ' both the title and the grey subtitle.
            ButtonItemAide.Text = String.Format("<div>Aide de {0}</div>" & vbCrLf & "<font color=""#A5A5A5"">Accéder à l'aide sur l'utilisation de {0}</font>", value)
            ButtonItemmiseenroute.Text = String.Format("<div>Guide de démarrage</div>" & vbCrLf & "<font color=""#A5A5A5"">Consulter le guide de prise en main de {0}</font>", value)
            ButtonItemnouscontacter.Text = String.Format("<div>Nous contacter</div>" & vbCrLf & "<font color=""#A5A5A5"">Faites-nous savoir si vous avez besoin d'aide, ou indiquez-nous comment nous pouvons améliorer {0}.</font>", value)
            ButtonItemlicence.Text = String.Format("<div>Licence Talsavan</div>" & vbCrLf & "<font color=""#A5A5A5"">Gestion de ma clé de protection du logiciel {0}</font>", value)
            ButtonItemMaj.Text = String.Format("<div>Rechercher les mises à jour</div>" & vbCrLf & "<font color=""#A5A5A5"">Récupérer les dernières mises à jour disponibles de {0}</font>", value)
            SuperTooltip_Frmaccueil.SetSuperTooltip(ButtonItemlicence, New SuperTooltipInfo("Licence Talsavan", "", String.Format("Cliquez ici pour consulter et modifier votre licence {0}.", value), Nothing, Nothing, eTooltipColor.Gray))
            SuperTooltip_Frmaccueil.SetSuperTooltip(ButtonItemMaj, New SuperTooltipInfo("Rechercher des mises à jour", "", String.Format("Cliquez ici pour vérifier si des mises à jour sont disponibles pour {0}.", value), Nothing, Nothing, eTooltipColor.Gray))
        End Set
    End Property

    ''' <summary>
    ''' The field and the button's Visible flag are kept in step here, so the getter returns the
    ''' requested value even before the panel is shown.
    ''' </summary>
    Public Property Afficher_Guide As Boolean
        Get
            Return m_bln_Afficher_Guide
        End Get
        Set(value As Boolean)
            m_bln_Afficher_Guide = value
            ButtonItemmiseenroute.Visible = m_bln_Afficher_Guide
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Afficher_Guide, for the help button.
    ''' </summary>
    Public Property Afficher_Aide As Boolean
        Get
            Return m_bln_Afficher_Aide
        End Get
        Set(value As Boolean)
            m_bln_Afficher_Aide = value
            ButtonItemAide.Visible = m_bln_Afficher_Aide
        End Set
    End Property

    ''' <summary>
    ''' Exposes the layout group so the host can adjust the panel's layout from outside.
    ''' </summary>
    Public ReadOnly Property oLayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
        Get
            Return LayoutControlGroup1
        End Get
    End Property

#End Region

#Region "sub -functionpublique"

    Private Function ReplaceTokens(ByVal s As String) As String
        s = s.Replace("%title%", Application.ProductName)
        s = s.Replace("%company%", Application.CompanyName)
        s = s.Replace("%product%", Application.ProductName)
        s = s.Replace("%year%", System.DateTime.Now.Year.ToString)
        s = s.Replace("%version%", Application.ProductVersion)
        s = s.Replace("%Copyright%", My.Application.Info.Copyright)
        s = s.Replace("%Description%", My.Application.Info.Description)
        Return s
    End Function

    Private Sub ButtonItemAide_Click(sender As Object, e As EventArgs) Handles ButtonItemAide.Click
        RaiseEvent Ouvrir_Aide()
    End Sub


    Private Sub ButtonItemmiseenroute_Click(sender As Object, e As EventArgs) Handles ButtonItemmiseenroute.Click
        RaiseEvent Lancer_Guide()
    End Sub


    ''' <summary>
    ''' This click raises Team_Viewer, which reaches subscribers as 2.
    ''' </summary>
    Private Sub ButtonItem3_Click(sender As Object, e As EventArgs) Handles ButtonItemassistanceenligne.Click
        RaiseEvent Lancer_Assistance(tAssistance.Team_Viewer)
    End Sub

    Private Sub ButtonItemassistanceenligne1_Click(sender As Object, e As EventArgs)
        RaiseEvent Lancer_Assistance(tAssistance.NTR_Support)

    End Sub

    Private Sub ButtonItemassistanceenligne2_Click(sender As Object, e As EventArgs)
        RaiseEvent Lancer_Assistance(tAssistance.Net_Viewer)
    End Sub

    Private Sub ButtonItemnouscontacter_Click(sender As Object, e As EventArgs) Handles ButtonItemnouscontacter.Click
        RaiseEvent Send_Mail()
    End Sub

    Private Sub ButtonItemlicence_Click(sender As Object, e As EventArgs) Handles ButtonItemlicence.Click
        Lancerlicence()
    End Sub

    Private Sub ButtonItemMaj_Click(sender As Object, e As EventArgs) Handles ButtonItemMaj.Click
        RaiseEvent Check_Update()
    End Sub

    ''' <summary>
    ''' Public, so the host can also open the licence tool without a click. The executable is
    ''' resolved relative to the application's startup folder.
    ''' </summary>
    Public Sub Lancerlicence()

        Try
            ' The wait cursor covers only the Start call; the method does not wait for licence.exe
            ' to exit.
            Cursor.Current = Cursors.WaitCursor

            ' lancer l'application externe
            Dim myProcess As Process = New Process()
            Dim myprocessinfo As ProcessStartInfo = New ProcessStartInfo(IO.Path.Combine(Application.StartupPath, "licence.exe"))

            myProcess.StartInfo = myprocessinfo
            myProcess.Start()

        Catch ex As Exception
        Finally
            ' Finally restores the default cursor whether Start succeeds or throws.
            Cursor.Current = Cursors.Default
        End Try

    End Sub

#End Region

    Private Sub ButtonItemassistanceenligne_Click(sender As Object, e As EventArgs) Handles ButtonItemassistanceenligne.Click

    End Sub
End Class
