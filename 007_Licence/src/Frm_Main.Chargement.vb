' Sets up and drives the licence window. The constructor builds the module grid, the clock timer
' and the idle hook. The Load handler then works out which product executable sits beside this
' program and gets its protection type from g_ECIPROT. Writing that type into
' icb_TypeProtection.EditValue leads, through SelectedValueChanged, to ModificationTypeProtection,
' which assigns ModeAffichage to lay out panels, tabs and ribbon groups for that key type and then
' calls LectureProtection. ApplicationEnCours and ModeAffichage act in their setters, so assigning
' their backing fields directly would skip the control updates. On closing, network key settings
' are saved for Smartkey and Unikey_Pro, and a password-gated double-click on the date clears
' stored registry and token data.
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports ECIPROT
Imports PRIVILIXApp
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Ribbon.ViewInfo
Imports DevExpress.XtraTab
Imports Licence.Outils_Calculs_Globaux
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars.Ribbon

Partial Public Class Frm_Main
    Inherits RibbonForm
#Region "Déclarations"
#Region "Objets"
    ''' <summary>
    ''' Bound to m_mesModules in the constructor, so its rows are whatever that DataTable holds.
    ''' </summary>
    Private WithEvents Grid_Modules As GridControl
    Private WithEvents Gridview_Module As GridView
    Private WithEvents lbl_ErreurJeton As LabelControl
    Private WithEvents col_Logiciel As GridColumn
    Private WithEvents col_Module As GridColumn
    Private WithEvents col_NbLicence As GridColumn
    Private WithEvents LogicielComboImage As RepositoryItemImageComboBox
    Private WithEvents MonTimerDate As Timer
    Private WithEvents btn_Renouveller_Location_ClefLogicielle As SimpleButton
    Private WithEvents SplashScreenManager_Wait As DevExpress.XtraSplashScreen.SplashScreenManager
#End Region
    ''' <summary>
    ''' Bound to Traitement_ShowWaitForm in the constructor, before the Load handler runs.
    ''' </summary>
    Private myDelegate_ShowWaitForm As AffichageWaitForm
    Private monSousTypeProtection As SousTypeCleProtection
    Private m_blnImageFirst As Boolean
    Private m_blnMonImage As Boolean
    Private m_ValneniaDemarrageTranquil As Boolean
    Private m_MultidocDemarrageTranquil As Boolean
    Private m_QuantiplanDemarrageTranquil As Boolean
    ''' <summary>
    ''' Starts True and is cleared only as the last step of a constructor whose Try block completes;
    ''' if any setup step there throws, it stays True.
    ''' </summary>
    Private m_blnChargementEnCours As Boolean = True
    Private m_Version As String
    Private m_size_max As UInteger

    Private mch_NumeroSerieUniKey As String
    Private mch_LogicielUniKey As String
    Private mch_ModuleUniKey As String
    Private mch_NumeroSFR As String
    Private mch_TypeUniKey As String
    Private mbln_LicenceBloquee As Boolean


    Private WithEvents GroupControl1 As GroupControl
    Private WithEvents btn_Renouveller_Location_ClefTime As SimpleButton
    Private WithEvents lblDateLimitTime As LabelControl
    Private WithEvents txt_DateLimite_Time As TextEdit
    Private WithEvents LabelControl1 As LabelControl
    Private WithEvents txt_numserie_Unikey As TextEdit
    Private WithEvents txt_Type_Unikey As TextEdit
    Private WithEvents LabelControl2 As LabelControl
    Private WithEvents lbl_Renouveller_Location_ClefTime As LabelControl


    Private WithEvents Btn_Valider_Code As SimpleButton

    Private WithEvents RibbonPageGroupClefLogicielle As RibbonPageGroup
#End Region

#Region "Procedures"
    ''' <summary>
    ''' The setter stores the type in monTypeProtection and then rearranges the form for it: the
    ''' selected tab, whether the splitter shows both panels or only Panel2, which action groups
    ''' appear, whether col_NbLicence is shown and which key picture is displayed. A value outside
    ''' the listed cases is only stored, and the layout stays as it was.
    ''' </summary>
    Private Property ModeAffichage As TypeCleProtection
        Get
            Return monTypeProtection
        End Get
        Set(value As TypeCleProtection)
            monTypeProtection = value
            Select Case monTypeProtection
                Case TypeCleProtection.CleElectronique

                    ' CleElectronique is the only case that shows Group_CodeModif, and the
                    ' software-key ribbon group ends up visible.
                    TabControl_Informations.SelectedTabPage = TabPage_CleLogiciel
                    MonSplitterContainer.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
                    Group_CodeModif.Visible = True
                    RibbonPageGroupClefLogicielle.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = True
                    Group_CleUnikeyPro_Actions.Visible = False
                    RibbonPageGroupActions.Visible = False
                    col_NbLicence.Visible = False
                    pic_ImageTypeProtection.Image = My.Resources.CleLogiciel

                ' Rainbow_Hardlock and CleReseau both collapse the splitter to Panel2 and hide
                ' every action group; neither of them changes the selected tab.
                Case TypeCleProtection.Rainbow_Hardlock
                    MonSplitterContainer.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
                    Group_CodeModif.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    Group_CleUnikeyPro_Actions.Visible = False
                    RibbonPageGroupActions.Visible = False
                    col_NbLicence.Visible = False
                    pic_ImageTypeProtection.Image = My.Resources.CleRainbow

                Case TypeCleProtection.CleReseau
                    MonSplitterContainer.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
                    Group_CodeModif.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    Group_CleUnikeyPro_Actions.Visible = False
                    RibbonPageGroupActions.Visible = False
                    col_NbLicence.Visible = False
                    pic_ImageTypeProtection.Image = My.Resources.Clesmartkey
                ' Smartkey and Unikey_Pro share the network tab and show the licence-count column;
                ' only Unikey_Pro also shows Group_CleUnikeyPro_Actions.
                Case TypeCleProtection.Smartkey
                    TabControl_Informations.SelectedTabPage = TabPage_CleReseau
                    MonSplitterContainer.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
                    Group_CodeModif.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    Group_CleUnikeyPro_Actions.Visible = False
                    RibbonPageGroupActions.Visible = False
                    col_NbLicence.Visible = True
                    pic_ImageTypeProtection.Image = My.Resources.Clesmartkey

                ' Unikey_Standard and Unikey_Time share TabPage_CleTimeSTD and
                ' RibbonPageGroupActions and differ only in the picture shown.
                Case TypeCleProtection.Unikey_Standard

                    TabControl_Informations.SelectedTabPage = TabPage_CleTimeSTD
                    MonSplitterContainer.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
                    Group_CodeModif.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    RibbonPageGroupActions.Visible = True
                    Group_CleUnikeyPro_Actions.Visible = False
                    col_NbLicence.Visible = False
                    pic_ImageTypeProtection.Image = My.Resources.CleUnikey

                Case TypeCleProtection.Unikey_Time

                    TabControl_Informations.SelectedTabPage = TabPage_CleTimeSTD
                    MonSplitterContainer.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
                    Group_CodeModif.Visible = False
                    RibbonPageGroupActions.Visible = True
                    RibbonPageGroupClefLogicielle.Visible = False
                    Group_CleUnikeyPro_Actions.Visible = False
                    col_NbLicence.Visible = False
                    pic_ImageTypeProtection.Image = My.Resources.CleUnikeyTIME


                Case TypeCleProtection.Unikey_Pro
                    TabControl_Informations.SelectedTabPage = TabPage_CleReseau
                    MonSplitterContainer.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Both
                    Group_CodeModif.Visible = False
                    RibbonPageGroupActions.Visible = False
                    RibbonPageGroupClefLogicielle.Visible = False
                    Group_CleUnikeyPro_Actions.Visible = True
                    col_NbLicence.Visible = True
                    pic_ImageTypeProtection.Image = My.Resources.CleUnikeyPRO
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The setter also points Btn_DemarrerApplication at the product. Its Tag gets the full path of
    ''' the executable in this program's folder, and m_strApplicationEnCours gets the short name
    ''' that Chargement compares and passes to g_ECIPROT.TypeProtection. A value outside the four
    ''' cases is only stored.
    ''' </summary>
    Private Property ApplicationEnCours As tApplication
        Get
            Return m_ApplicationEnCours
        End Get
        Set(value As tApplication)
            m_ApplicationEnCours = value
            Select Case m_ApplicationEnCours
                Case tApplication.Multidoc
                    Btn_DemarrerApplication.Caption = "Démarrer Multidoc"
                    Btn_DemarrerApplication.LargeImageIndex = 0
                    Btn_DemarrerApplication.Tag = My.Application.Info.DirectoryPath & "\Multidoc.exe"
                    m_strApplicationEnCours = "Multidoc"
                Case tApplication.Valnenia
                    Btn_DemarrerApplication.Caption = "Démarrer Valnenia"
                    Btn_DemarrerApplication.LargeImageIndex = 1
                    Btn_DemarrerApplication.Tag = My.Application.Info.DirectoryPath & "\Valnenia.exe"
                    m_strApplicationEnCours = "Valnenia"
                Case tApplication.Quantiplan
                    Btn_DemarrerApplication.Caption = "Démarrer Quantiplan"
                    Btn_DemarrerApplication.LargeImageIndex = 2
                    Btn_DemarrerApplication.Tag = My.Application.Info.DirectoryPath & "\Quantiplan.exe"
                    m_strApplicationEnCours = "Quantiplan"
                ' No LargeImageIndex is set here, so the button keeps the image index it already
                ' had, and the stored name is "Planning" rather than the executable's name.
                Case tApplication.PrivilixPlanning
                    Btn_DemarrerApplication.Caption = "Démarrer Planning"
                    Btn_DemarrerApplication.Tag = My.Application.Info.DirectoryPath & "\PrivilixPlanning.exe"
                    m_strApplicationEnCours = "Planning"
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Load handler; by the time it runs, the constructor has already created g_Registre, started
    ''' the clock and bound the grid.
    ''' </summary>
    Private Sub Chargement(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            Me.lbl_ErreurJeton.Visible = False

            ' The probing order decides the product when several executables sit together:
            ' Multidoc wins over Valnenia, and Valnenia over Quantiplan, and so on. With none
            ' present, Multidoc is assumed anyway, and OpenStim.exe on its own also selects
            ' Quantiplan.
            If File.Exists(My.Application.Info.DirectoryPath & "\Multidoc.exe") Then
                Me.ApplicationEnCours = tApplication.Multidoc
            ElseIf File.Exists(My.Application.Info.DirectoryPath & "\Valnenia.exe") Then
                Me.ApplicationEnCours = tApplication.Valnenia
            ElseIf File.Exists(My.Application.Info.DirectoryPath & "\Quantiplan.exe") OrElse File.Exists(My.Application.Info.DirectoryPath & "\OpenStim.exe") Then
                Me.ApplicationEnCours = tApplication.Quantiplan
            ElseIf File.Exists(My.Application.Info.DirectoryPath & "\PrivilixPlanning.exe") Then
                Me.ApplicationEnCours = tApplication.PrivilixPlanning
            Else
                Me.ApplicationEnCours = tApplication.Multidoc
            End If
            ' Key reading is forced unless, for Multidoc, the registry holds an M666 value. Any
            ' value other than the "-1" default turns forcing off and pins the protection combo to
            ' its first entry, disabled and read-only.
            Me.m_bln_ForcerLectureCle = True
            If Me.m_strApplicationEnCours.ToUpper = "MULTIDOC" AndAlso
                           g_Registre.Lire("Software\Microsoft\CDC3\", "M666", "-1", Nothing) <> "-1" Then
                Me.m_bln_ForcerLectureCle = False
                Me.icb_TypeProtection.SelectedIndex = 0
                Me.icb_TypeProtection.Enabled = False
                Me.icb_TypeProtection.Properties.ReadOnly = True
            End If

            ' This local shadows the monTypeProtection field behind ModeAffichage and only carries
            ' the value into the combo. When the assignment changes the combo's value, it raises
            ' SelectedValueChanged, so the layout and LectureProtection run from
            ' ModificationTypeProtection rather than from here.
            Dim monTypeProtection As Integer = g_ECIPROT.TypeProtection(m_strApplicationEnCours)
            Me.icb_TypeProtection.EditValue = monTypeProtection
            ' Each remote-support button is enabled only when its executable is present in the
            ' startup folder.
            If File.Exists(Path.Combine(Application.StartupPath, "nvo2o-p.exe")) Then
                Me.btn_NetViewser.Enabled = True
            Else
                Me.btn_NetViewser.Enabled = False
            End If

            If File.Exists(Path.Combine(Application.StartupPath, "TeamViewerQS_fr.exe")) Then
                Me.btn_TeamViewer.Enabled = True
            Else
                Me.btn_TeamViewer.Enabled = False
            End If


        Catch ex As Exception
            ' Failures are shown to the user and not rethrown, and the Finally block restores the
            ' cursor in every case.
            Fonctions.MessageErreur(ex.Message, MSG_TITLE, "Chargement", MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Only the two network key types write their settings on close; for any other type nothing is
    ''' saved. The type is taken from the combo, so it is the one last selected by the user, not
    ''' necessarily the one read at load.
    ''' </summary>
    Private Sub Fermeture(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Select Case CInt(Me.icb_TypeProtection.EditValue)
            Case TypeCleProtection.Smartkey
                Enregistrer_REG_SMARTKEY_Reseau()
            Case TypeCleProtection.Unikey_Pro
                Enregistrer_REG_UNIKEY_reseau()
        End Select
    End Sub

    ''' <summary>
    ''' Fires every second, from the interval set in the constructor, and uses the same format as
    ''' the caption filled at startup.
    ''' </summary>
    Private Sub MettreDateAJour(sender As Object, e As EventArgs) Handles MonTimerDate.Tick
        Me.Text_DateDuJour.Caption = Now.ToLongDateString & " " & Now.ToShortTimeString
    End Sub

    ''' <summary>
    ''' The layout for the new type is applied first and LectureProtection runs after it; an error
    ''' from either is shown in a message box, and the selection change itself is not undone.
    ''' </summary>
    Private Sub ModificationTypeProtection(sender As Object, e As EventArgs) Handles icb_TypeProtection.SelectedValueChanged
        Try

            Me.ModeAffichage = CInt(icb_TypeProtection.EditValue)
            LectureProtection()


        Catch ex As Exception
            Fonctions.MessageErreur(ex.Message, MSG_TITLE, "ModificationTypeProtection", MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Hidden maintenance entry: a double-click on the date opens Frm_Password, and its Reponse
    ''' picks the action. CDC3 deletes the token file and the whole CDC3 registry key, which is the
    ''' key Chargement reads M666 from, then restores the token with True. M666 removes only that
    ''' value and rereads the protection. A cancelled dialog or any other reply does nothing.
    ''' </summary>
    Private Sub DoubleClicSurDate(sender As Object, e As ItemClickEventArgs) Handles Text_DateDuJour.ItemDoubleClick
        Try
            Using f As New Frm_Password
                Select Case f.ShowDialog()
                    Case DialogResult.OK
                        Select Case f.Reponse
                            Case Frm_Password.TypeReponse.Aucune
                                XtraMessageBox.Show("Aucune modification", MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Case Frm_Password.TypeReponse.CDC3
                                If File.Exists(m_o_Jeton.Path) Then
                                    File.Delete(m_o_Jeton.Path)
                                End If
                                g_Registre.Supprimer_Cle_Registre("Software\Microsoft\", "CDC3")
                                XtraMessageBox.Show("Modification prise en compte", MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                RestaurationJeton(True)
                            Case Frm_Password.TypeReponse.M666
                                g_Registre.Supprimer_Valeur_Registre("Software\Microsoft\CDC3", "M666")
                                XtraMessageBox.Show("Modification prise en compte", MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                LectureProtection()
                            Case Else

                        End Select

                End Select


            End Using
        Catch ex As Exception
            Fonctions.MessageErreur(ex.Message, MSG_TITLE, "DoubleClicSurDate", MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)

        Try
            ' Keys.CapsLock and Keys.NumLock are the Windows virtual-key codes of these keys. This runs
            ' on every Application.Idle, so the status bar follows the keyboard without a timer.
            Dim CapLockOn As Boolean = (GetKeyState(Keys.CapsLock) And &HFFFF) <> 0
            Dim NumLockOn As Boolean = (GetKeyState(Keys.NumLock) And &HFFFF) <> 0

            ' Visibility is reassigned on every idle pass, even when the key state has not changed
            ' since the last pass.
            If CapLockOn Then
                Text_Verr_Maj.Visibility = BarItemVisibility.Always
            Else
                Text_Verr_Maj.Visibility = BarItemVisibility.Never
            End If

            If NumLockOn Then
                Text_Verr_Num.Visibility = BarItemVisibility.Always
            Else
                Text_Verr_Num.Visibility = BarItemVisibility.Never
            End If
        Catch ex As Exception
            Fonctions.MessageErreur(ex.Message, MSG_TITLE, "OnIdle", MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Restores the token with False, whereas the password path in DoubleClicSurDate passes True
    ''' after deleting the stored data.
    ''' </summary>
    Private Sub CleLogiciel_Restaurer(sender As Object, e As EventArgs) Handles btn_CleLogiciel_Restaurer.ItemClick
        RestaurationJeton(False)
    End Sub
#End Region

#Region "Constructeur"
    Sub New()
        InitializeComponent()

        ' g_Registre is created outside the Try, so an exception here reaches the caller instead
        ' of being shown in a message box; the Load handler relies on it for the M666 check.
        g_Registre = New Registre.Registre(False)
        Try
            myDelegate_ShowWaitForm = AddressOf Traitement_ShowWaitForm
            ' The clock caption is filled at once rather than waiting one second for the first
            ' timer tick.
            Text_DateDuJour.Caption = Now.ToLongDateString & " " & Now.ToShortTimeString
            MonTimerDate.Interval = 1000
            MonTimerDate.Start()
            Text_Version.Caption = Application.ProductVersion
            ' The suffix reports whether the process runs as 64-bit or 32-bit, which can differ
            ' from the operating system's own bitness.
            If Environment.Is64BitProcess Then
                Text_Version.Caption &= " (64bits)"
            Else
                Text_Version.Caption &= " (32bits)"
            End If
            TabControl_Informations.ShowTabHeader = DefaultBoolean.True


            ' Backing table for Grid_Modules: Logiciel, Module and NbLicence are text columns, so
            ' licence counts are held as strings, and Ordre is the only integer column.
            m_mesModules = New DataTable
            m_mesModules.Columns.Add("Logiciel", GetType(String))
            m_mesModules.Columns.Add("Module", GetType(String))
            m_mesModules.Columns.Add("NbLicence", GetType(String))
            m_mesModules.Columns.Add("Ordre", GetType(Integer))
            Me.Grid_Modules.DataSource = m_mesModules
            ' Application.Idle is a shared event, so this subscription is tied to the application
            ' rather than to the form's own lifetime.
            AddHandler Application.Idle, AddressOf OnIdle

            m_blnChargementEnCours = False
        Catch ex As Exception
            Fonctions.MessageErreur(ex.Message, MSG_TITLE, "New", MessageBoxIcon.Error)
        End Try
    End Sub


#End Region


End Class
