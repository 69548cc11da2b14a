Partial Class Frm_Main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Main))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipTitleItem8 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem9 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem10 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem11 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem12 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.monRibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.btn_Fermer = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_Rafraichir = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_Assistance = New DevExpress.XtraBars.BarButtonItem()
        Me.pmAssistance = New DevExpress.XtraBars.PopupMenu()
        Me.btn_TeamViewer = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_NetViewser = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_Aide = New DevExpress.XtraBars.BarButtonItem()
        Me.Btn_DemarrerApplication = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_CleLogiciel_Imprimer = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_CleLogiciel_Transfert = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_CleLogiciel_Restaurer = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_CleLogiciel_Detruire = New DevExpress.XtraBars.BarButtonItem()
        Me.btn_CleUnikeyPro_CreerIni = New DevExpress.XtraBars.BarButtonItem()
        Me.Text_DateDuJour = New DevExpress.XtraBars.BarStaticItem()
        Me.Text_Version = New DevExpress.XtraBars.BarStaticItem()
        Me.Text_Verr_Num = New DevExpress.XtraBars.BarStaticItem()
        Me.Text_Verr_Maj = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItemReprogrammer = New DevExpress.XtraBars.BarButtonItem()
        Me.MonImageCollection_Applications = New DevExpress.Utils.ImageCollection()
        Me.Page_Outils = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.Group_Outils_Action = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupClefLogicielle = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.Group_CleUnikeyPro_Actions = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupActions = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.StatusBar2 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.Grid_Modules = New DevExpress.XtraGrid.GridControl()
        Me.Gridview_Module = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.col_Logiciel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LogicielComboImage = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.col_Module = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.col_NbLicence = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lbl_Info = New DevExpress.XtraEditors.LabelControl()
        Me.Group_ParametresProtection = New DevExpress.XtraEditors.GroupControl()
        Me.lbl_ErreurJeton = New DevExpress.XtraEditors.LabelControl()
        Me.pic_ImageTypeProtection = New DevExpress.XtraEditors.PictureEdit()
        Me.Memo_InformationsLectureLicence = New DevExpress.XtraEditors.MemoEdit()
        Me.lbl_InformationsLecteureCle = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_TypeProtection = New DevExpress.XtraEditors.LabelControl()
        Me.icb_TypeProtection = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.ImageCollection_Type = New DevExpress.Utils.ImageCollection()
        Me.Group_Modules = New DevExpress.XtraEditors.GroupControl()
        Me.Group_CleLogiciel_InfosCle = New DevExpress.XtraEditors.GroupControl()
        Me.btn_Renouveller_Location_ClefLogicielle = New DevExpress.XtraEditors.SimpleButton()
        Me.lbl_DateLimite = New DevExpress.XtraEditors.LabelControl()
        Me.txt_DateLimite = New DevExpress.XtraEditors.TextEdit()
        Me.lbl_Etat = New DevExpress.XtraEditors.LabelControl()
        Me.txt_EtatJeton = New DevExpress.XtraEditors.TextEdit()
        Me.lbl_MiseAJour = New DevExpress.XtraEditors.LabelControl()
        Me.txt_MiseAJour = New DevExpress.XtraEditors.TextEdit()
        Me.lbl_Serie = New DevExpress.XtraEditors.LabelControl()
        Me.txt_Serie = New DevExpress.XtraEditors.TextEdit()
        Me.TabControl_Informations = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPage_CleLogiciel = New DevExpress.XtraTab.XtraTabPage()
        Me.TabPage_CleReseau = New DevExpress.XtraTab.XtraTabPage()
        Me.Group_InfosCleReseau = New DevExpress.XtraEditors.GroupControl()
        Me.lbl_InfoCleReseau_Port = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_InforReseau_Serveur = New DevExpress.XtraEditors.LabelControl()
        Me.txt_serveur = New DevExpress.XtraEditors.TextEdit()
        Me.txt_Port = New DevExpress.XtraEditors.TextEdit()
        Me.TabPage_CleTimeSTD = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.lbl_Renouveller_Location_ClefTime = New DevExpress.XtraEditors.LabelControl()
        Me.txt_Type_Unikey = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txt_numserie_Unikey = New DevExpress.XtraEditors.TextEdit()
        Me.btn_Renouveller_Location_ClefTime = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDateLimitTime = New DevExpress.XtraEditors.LabelControl()
        Me.txt_DateLimite_Time = New DevExpress.XtraEditors.TextEdit()
        Me.be_CodeModification = New DevExpress.XtraEditors.ButtonEdit()
        Me.Group_CodeModif = New DevExpress.XtraEditors.GroupControl()
        Me.Btn_Valider_Code = New DevExpress.XtraEditors.SimpleButton()
        Me.MonSplitterContainer = New DevExpress.XtraEditors.SplitContainerControl()
        Me.MonTimerDate = New System.Windows.Forms.Timer()
        Me.SplashScreenManager_Wait = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(Global.Licence.frm_Wait), True, True)
        CType(Me.monRibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pmAssistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonImageCollection_Applications, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_Modules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gridview_Module, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogicielComboImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_ParametresProtection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_ParametresProtection.SuspendLayout()
        CType(Me.pic_ImageTypeProtection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Memo_InformationsLectureLicence.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icb_TypeProtection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_Modules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_Modules.SuspendLayout()
        CType(Me.Group_CleLogiciel_InfosCle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_CleLogiciel_InfosCle.SuspendLayout()
        CType(Me.txt_DateLimite.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_EtatJeton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_MiseAJour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Serie.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabControl_Informations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl_Informations.SuspendLayout()
        Me.TabPage_CleLogiciel.SuspendLayout()
        Me.TabPage_CleReseau.SuspendLayout()
        CType(Me.Group_InfosCleReseau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_InfosCleReseau.SuspendLayout()
        CType(Me.txt_serveur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_Port.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_CleTimeSTD.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txt_Type_Unikey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_numserie_Unikey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_DateLimite_Time.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.be_CodeModification.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group_CodeModif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_CodeModif.SuspendLayout()
        CType(Me.MonSplitterContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MonSplitterContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'monRibbonControl
        '
        Me.monRibbonControl.AllowMinimizeRibbon = False
        Me.monRibbonControl.ApplicationButtonText = Nothing
        Me.monRibbonControl.ExpandCollapseItem.Id = 0
        Me.monRibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.monRibbonControl.ExpandCollapseItem, Me.btn_Fermer, Me.btn_Rafraichir, Me.btn_Assistance, Me.btn_Aide, Me.btn_NetViewser, Me.btn_TeamViewer, Me.Btn_DemarrerApplication, Me.btn_CleLogiciel_Imprimer, Me.btn_CleLogiciel_Transfert, Me.btn_CleLogiciel_Restaurer, Me.btn_CleLogiciel_Detruire, Me.btn_CleUnikeyPro_CreerIni, Me.Text_DateDuJour, Me.Text_Version, Me.Text_Verr_Num, Me.Text_Verr_Maj, Me.BarButtonItemReprogrammer})
        Me.monRibbonControl.LargeImages = Me.MonImageCollection_Applications
        Me.monRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.monRibbonControl.MaxItemId = 22
        Me.monRibbonControl.Name = "monRibbonControl"
        Me.monRibbonControl.PageHeaderItemLinks.Add(Me.btn_Aide)
        Me.monRibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.Page_Outils})
        Me.monRibbonControl.ShowApplicationButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.monRibbonControl.ShowCategoryInCaption = False
        Me.monRibbonControl.ShowDisplayOptionsMenuButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.monRibbonControl.ShowExpandCollapseButton = DevExpress.Utils.DefaultBoolean.[False]
        Me.monRibbonControl.ShowPageHeadersInFormCaption = DevExpress.Utils.DefaultBoolean.[False]
        Me.monRibbonControl.ShowPageHeadersMode = DevExpress.XtraBars.Ribbon.ShowPageHeadersMode.ShowOnMultiplePages
        Me.monRibbonControl.ShowQatLocationSelector = False
        Me.monRibbonControl.ShowToolbarCustomizeItem = False
        Me.monRibbonControl.Size = New System.Drawing.Size(657, 154)
        Me.monRibbonControl.StatusBar = Me.StatusBar2
        Me.monRibbonControl.Toolbar.ShowCustomizeItem = False
        '
        'btn_Fermer
        '
        Me.btn_Fermer.Caption = "Fermer"
        Me.btn_Fermer.Description = "Fermer la licence"
        Me.btn_Fermer.Id = 1
        Me.btn_Fermer.ImageOptions.Image = CType(resources.GetObject("btn_Fermer.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_Fermer.ImageOptions.LargeImage = CType(resources.GetObject("btn_Fermer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_Fermer.Name = "btn_Fermer"
        ToolTipTitleItem1.Text = "Fermer"
        ToolTipItem1.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Ferme la licence des applications Talsavan"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btn_Fermer.SuperTip = SuperToolTip1
        '
        'btn_Rafraichir
        '
        Me.btn_Rafraichir.Caption = "Rafraichir"
        Me.btn_Rafraichir.Description = "Rafraichir la licence"
        Me.btn_Rafraichir.Id = 2
        Me.btn_Rafraichir.ImageOptions.LargeImage = CType(resources.GetObject("btn_Rafraichir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_Rafraichir.Name = "btn_Rafraichir"
        ToolTipTitleItem2.Text = "Rafraîchir"
        ToolTipItem2.Appearance.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipItem2.Appearance.Options.UseImage = True
        ToolTipItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = "Relecture de votre protection"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btn_Rafraichir.SuperTip = SuperToolTip2
        '
        'btn_Assistance
        '
        Me.btn_Assistance.Caption = "Assistance en ligne"
        Me.btn_Assistance.Description = "Autoriser un technicien d'accèder à votre ordinateur"
        Me.btn_Assistance.DropDownControl = Me.pmAssistance
        Me.btn_Assistance.Id = 5
        Me.btn_Assistance.ImageOptions.LargeImage = CType(resources.GetObject("btn_Assistance.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_Assistance.Name = "btn_Assistance"
        ToolTipTitleItem3.Text = "Assistance en ligne"
        ToolTipItem3.Appearance.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipItem3.Appearance.Options.UseImage = True
        ToolTipItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipItem3.LeftIndent = 6
        ToolTipItem3.Text = "Permet à un technicien de prendre le contrôle de votre ordinateur"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.btn_Assistance.SuperTip = SuperToolTip3
        '
        'pmAssistance
        '
        Me.pmAssistance.ItemLinks.Add(Me.btn_TeamViewer)
        Me.pmAssistance.ItemLinks.Add(Me.btn_NetViewser)
        Me.pmAssistance.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.LargeImagesText
        Me.pmAssistance.Name = "pmAssistance"
        Me.pmAssistance.Ribbon = Me.monRibbonControl
        '
        'btn_TeamViewer
        '
        Me.btn_TeamViewer.Caption = "TeamViewer"
        Me.btn_TeamViewer.Description = "Logiciel de prise en main"
        Me.btn_TeamViewer.Id = 9
        Me.btn_TeamViewer.ImageOptions.Image = Global.Licence.My.Resources.Resources.Team_Viewer_icon
        Me.btn_TeamViewer.Name = "btn_TeamViewer"
        '
        'btn_NetViewser
        '
        Me.btn_NetViewser.Caption = "Netviewer"
        Me.btn_NetViewser.Description = "Logiciel de prise en main"
        Me.btn_NetViewser.Id = 8
        Me.btn_NetViewser.ImageOptions.Image = Global.Licence.My.Resources.Resources.netviewer
        Me.btn_NetViewser.Name = "btn_NetViewser"
        Me.btn_NetViewser.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btn_Aide
        '
        Me.btn_Aide.Caption = "Aide"
        Me.btn_Aide.Description = "Obtenir de l'aide sur la licence"
        Me.btn_Aide.Id = 7
        Me.btn_Aide.ImageOptions.Image = CType(resources.GetObject("btn_Aide.ImageOptions.Image"), System.Drawing.Image)
        Me.btn_Aide.ImageOptions.LargeImage = CType(resources.GetObject("btn_Aide.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_Aide.Name = "btn_Aide"
        '
        'Btn_DemarrerApplication
        '
        Me.Btn_DemarrerApplication.Caption = "Démarrer Multidoc"
        Me.Btn_DemarrerApplication.Id = 10
        Me.Btn_DemarrerApplication.ImageOptions.LargeImageIndex = 0
        Me.Btn_DemarrerApplication.Name = "Btn_DemarrerApplication"
        '
        'btn_CleLogiciel_Imprimer
        '
        Me.btn_CleLogiciel_Imprimer.Caption = "Imprimer"
        Me.btn_CleLogiciel_Imprimer.Description = "Imprime votre fiche licence"
        Me.btn_CleLogiciel_Imprimer.Id = 12
        Me.btn_CleLogiciel_Imprimer.ImageOptions.LargeImage = CType(resources.GetObject("btn_CleLogiciel_Imprimer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_CleLogiciel_Imprimer.Name = "btn_CleLogiciel_Imprimer"
        ToolTipTitleItem4.Text = "Imprimer"
        ToolTipItem4.Appearance.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipItem4.Appearance.Options.UseImage = True
        ToolTipItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image7"), System.Drawing.Image)
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = "Imprimer ou envoyer votre licence par mail"
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.btn_CleLogiciel_Imprimer.SuperTip = SuperToolTip4
        Me.btn_CleLogiciel_Imprimer.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'btn_CleLogiciel_Transfert
        '
        Me.btn_CleLogiciel_Transfert.Caption = "Transfert"
        Me.btn_CleLogiciel_Transfert.Description = "Transférer votre licence sur un autre ordinateur"
        Me.btn_CleLogiciel_Transfert.Id = 13
        Me.btn_CleLogiciel_Transfert.ImageOptions.LargeImage = CType(resources.GetObject("btn_CleLogiciel_Transfert.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_CleLogiciel_Transfert.Name = "btn_CleLogiciel_Transfert"
        ToolTipTitleItem5.Text = "Transfert"
        ToolTipItem5.Appearance.Image = CType(resources.GetObject("resource.Image8"), System.Drawing.Image)
        ToolTipItem5.Appearance.Options.UseImage = True
        ToolTipItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image9"), System.Drawing.Image)
        ToolTipItem5.LeftIndent = 6
        ToolTipItem5.Text = "Transférer votre licence sur un nouvel ordinateur"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.btn_CleLogiciel_Transfert.SuperTip = SuperToolTip5
        '
        'btn_CleLogiciel_Restaurer
        '
        Me.btn_CleLogiciel_Restaurer.Caption = "Restaurer"
        Me.btn_CleLogiciel_Restaurer.Description = "Regénérer une nouvelle licence"
        Me.btn_CleLogiciel_Restaurer.Id = 14
        Me.btn_CleLogiciel_Restaurer.ImageOptions.LargeImage = CType(resources.GetObject("btn_CleLogiciel_Restaurer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_CleLogiciel_Restaurer.Name = "btn_CleLogiciel_Restaurer"
        ToolTipTitleItem6.Text = "Restaurer"
        ToolTipItem6.Appearance.Image = CType(resources.GetObject("resource.Image10"), System.Drawing.Image)
        ToolTipItem6.Appearance.Options.UseImage = True
        ToolTipItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image11"), System.Drawing.Image)
        ToolTipItem6.LeftIndent = 6
        ToolTipItem6.Text = "Regénère une nouvelle licence"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.btn_CleLogiciel_Restaurer.SuperTip = SuperToolTip6
        '
        'btn_CleLogiciel_Detruire
        '
        Me.btn_CleLogiciel_Detruire.Caption = "Détruire"
        Me.btn_CleLogiciel_Detruire.Description = "Détruire la licence de l'ordinateur"
        Me.btn_CleLogiciel_Detruire.Id = 15
        Me.btn_CleLogiciel_Detruire.ImageOptions.LargeImage = CType(resources.GetObject("btn_CleLogiciel_Detruire.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_CleLogiciel_Detruire.Name = "btn_CleLogiciel_Detruire"
        ToolTipTitleItem7.Text = "Détruire"
        ToolTipItem7.Appearance.Image = CType(resources.GetObject("resource.Image12"), System.Drawing.Image)
        ToolTipItem7.Appearance.Options.UseImage = True
        ToolTipItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image13"), System.Drawing.Image)
        ToolTipItem7.LeftIndent = 6
        ToolTipItem7.Text = "Détruire la licence de votre ordinateur"
        ToolTipTitleItem8.Appearance.Image = CType(resources.GetObject("resource.Image14"), System.Drawing.Image)
        ToolTipTitleItem8.Appearance.Options.UseImage = True
        ToolTipTitleItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image15"), System.Drawing.Image)
        ToolTipTitleItem8.LeftIndent = 6
        ToolTipTitleItem8.Text = "Cette action supprime définitivement la licence de votre ordinateur, les applicat" & _
    "ions deviendront inutilisables"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip7.Items.Add(ToolTipTitleItem8)
        Me.btn_CleLogiciel_Detruire.SuperTip = SuperToolTip7
        '
        'btn_CleUnikeyPro_CreerIni
        '
        Me.btn_CleUnikeyPro_CreerIni.Caption = "Créer le fichier .INI"
        Me.btn_CleUnikeyPro_CreerIni.Id = 16
        Me.btn_CleUnikeyPro_CreerIni.ImageOptions.LargeImage = CType(resources.GetObject("btn_CleUnikeyPro_CreerIni.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btn_CleUnikeyPro_CreerIni.Name = "btn_CleUnikeyPro_CreerIni"
        ToolTipTitleItem9.Text = "Créer le fichier .INI"
        ToolTipItem8.Appearance.Image = CType(resources.GetObject("resource.Image16"), System.Drawing.Image)
        ToolTipItem8.Appearance.Options.UseImage = True
        ToolTipItem8.ImageOptions.Image = CType(resources.GetObject("resource.Image17"), System.Drawing.Image)
        ToolTipItem8.LeftIndent = 6
        ToolTipItem8.Text = "Créer le fichier de configuration de la clé réseau"
        SuperToolTip8.Items.Add(ToolTipTitleItem9)
        SuperToolTip8.Items.Add(ToolTipItem8)
        Me.btn_CleUnikeyPro_CreerIni.SuperTip = SuperToolTip8
        '
        'Text_DateDuJour
        '
        Me.Text_DateDuJour.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.Text_DateDuJour.Caption = "Jeudi 15 septembre 2011 16:49"
        Me.Text_DateDuJour.Id = 17
        Me.Text_DateDuJour.Name = "Text_DateDuJour"
        '
        'Text_Version
        '
        Me.Text_Version.Caption = "Version :"
        Me.Text_Version.Id = 18
        Me.Text_Version.ImageOptions.Image = CType(resources.GetObject("Text_Version.ImageOptions.Image"), System.Drawing.Image)
        Me.Text_Version.Name = "Text_Version"
        '
        'Text_Verr_Num
        '
        Me.Text_Verr_Num.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.Text_Verr_Num.Caption = "Verr. Num."
        Me.Text_Verr_Num.Id = 19
        Me.Text_Verr_Num.ImageOptions.Image = CType(resources.GetObject("Text_Verr_Num.ImageOptions.Image"), System.Drawing.Image)
        Me.Text_Verr_Num.Name = "Text_Verr_Num"
        '
        'Text_Verr_Maj
        '
        Me.Text_Verr_Maj.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.Text_Verr_Maj.Caption = "Verr. Maj."
        Me.Text_Verr_Maj.Id = 20
        Me.Text_Verr_Maj.ImageOptions.Image = CType(resources.GetObject("Text_Verr_Maj.ImageOptions.Image"), System.Drawing.Image)
        Me.Text_Verr_Maj.Name = "Text_Verr_Maj"
        '
        'BarButtonItemReprogrammer
        '
        Me.BarButtonItemReprogrammer.Caption = "Reprogrammer"
        Me.BarButtonItemReprogrammer.Id = 21
        Me.BarButtonItemReprogrammer.ImageOptions.LargeImage = Global.Licence.My.Resources.Resources.plug_usb_32
        Me.BarButtonItemReprogrammer.Name = "BarButtonItemReprogrammer"
        Me.BarButtonItemReprogrammer.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        ToolTipTitleItem10.ImageOptions.Image = Global.Licence.My.Resources.Resources.plug_usb_32
        ToolTipTitleItem10.Text = "Reprogrammer"
        ToolTipItem9.LeftIndent = 6
        ToolTipItem9.Text = "Permet de reprogrammer la clef de protection USB à l'aide d'un code."
        SuperToolTip9.Items.Add(ToolTipTitleItem10)
        SuperToolTip9.Items.Add(ToolTipItem9)
        Me.BarButtonItemReprogrammer.SuperTip = SuperToolTip9
        '
        'MonImageCollection_Applications
        '
        Me.MonImageCollection_Applications.ImageSize = New System.Drawing.Size(32, 32)
        Me.MonImageCollection_Applications.ImageStream = CType(resources.GetObject("MonImageCollection_Applications.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.MonImageCollection_Applications.Images.SetKeyName(0, "M12_32.png")
        Me.MonImageCollection_Applications.Images.SetKeyName(1, "O5_32.png")
        Me.MonImageCollection_Applications.Images.SetKeyName(2, "Q_32.png")
        '
        'Page_Outils
        '
        Me.Page_Outils.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.Group_Outils_Action, Me.RibbonPageGroupClefLogicielle, Me.Group_CleUnikeyPro_Actions, Me.RibbonPageGroupActions})
        Me.Page_Outils.Name = "Page_Outils"
        Me.Page_Outils.Text = "Outils"
        '
        'Group_Outils_Action
        '
        Me.Group_Outils_Action.ItemLinks.Add(Me.btn_Fermer)
        Me.Group_Outils_Action.ItemLinks.Add(Me.Btn_DemarrerApplication)
        Me.Group_Outils_Action.ItemLinks.Add(Me.btn_Rafraichir, True)
        Me.Group_Outils_Action.ItemLinks.Add(Me.btn_Assistance)
        Me.Group_Outils_Action.Name = "Group_Outils_Action"
        Me.Group_Outils_Action.ShowCaptionButton = False
        Me.Group_Outils_Action.Text = "Actions"
        '
        'RibbonPageGroupClefLogicielle
        '
        Me.RibbonPageGroupClefLogicielle.ItemLinks.Add(Me.btn_CleLogiciel_Imprimer)
        Me.RibbonPageGroupClefLogicielle.ItemLinks.Add(Me.btn_CleLogiciel_Transfert)
        Me.RibbonPageGroupClefLogicielle.ItemLinks.Add(Me.btn_CleLogiciel_Restaurer)
        Me.RibbonPageGroupClefLogicielle.ItemLinks.Add(Me.btn_CleLogiciel_Detruire)
        Me.RibbonPageGroupClefLogicielle.Name = "RibbonPageGroupClefLogicielle"
        Me.RibbonPageGroupClefLogicielle.ShowCaptionButton = False
        Me.RibbonPageGroupClefLogicielle.Text = "Clé Logiciel"
        Me.RibbonPageGroupClefLogicielle.Visible = False
        '
        'Group_CleUnikeyPro_Actions
        '
        Me.Group_CleUnikeyPro_Actions.ItemLinks.Add(Me.btn_CleUnikeyPro_CreerIni)
        Me.Group_CleUnikeyPro_Actions.Name = "Group_CleUnikeyPro_Actions"
        Me.Group_CleUnikeyPro_Actions.ShowCaptionButton = False
        Me.Group_CleUnikeyPro_Actions.State = DevExpress.XtraBars.Ribbon.RibbonPageGroupState.Expanded
        Me.Group_CleUnikeyPro_Actions.Text = "Unikey"
        Me.Group_CleUnikeyPro_Actions.Visible = False
        '
        'RibbonPageGroupActions
        '
        Me.RibbonPageGroupActions.ItemLinks.Add(Me.BarButtonItemReprogrammer)
        Me.RibbonPageGroupActions.Name = "RibbonPageGroupActions"
        Me.RibbonPageGroupActions.ShowCaptionButton = False
        Me.RibbonPageGroupActions.Text = "Actions"
        Me.RibbonPageGroupActions.Visible = False
        '
        'StatusBar2
        '
        Me.StatusBar2.ItemLinks.Add(Me.Text_Verr_Num)
        Me.StatusBar2.ItemLinks.Add(Me.Text_Verr_Maj, True)
        Me.StatusBar2.ItemLinks.Add(Me.Text_DateDuJour, True)
        Me.StatusBar2.ItemLinks.Add(Me.Text_Version)
        Me.StatusBar2.Location = New System.Drawing.Point(0, 628)
        Me.StatusBar2.Name = "StatusBar2"
        Me.StatusBar2.Ribbon = Me.monRibbonControl
        Me.StatusBar2.ShowSizeGrip = False
        Me.StatusBar2.Size = New System.Drawing.Size(657, 22)
        '
        'Grid_Modules
        '
        Me.Grid_Modules.Cursor = System.Windows.Forms.Cursors.Default
        Me.Grid_Modules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_Modules.Location = New System.Drawing.Point(2, 23)
        Me.Grid_Modules.MainView = Me.Gridview_Module
        Me.Grid_Modules.MenuManager = Me.monRibbonControl
        Me.Grid_Modules.Name = "Grid_Modules"
        Me.Grid_Modules.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.LogicielComboImage})
        Me.Grid_Modules.Size = New System.Drawing.Size(351, 261)
        Me.Grid_Modules.TabIndex = 0
        Me.Grid_Modules.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Gridview_Module})
        '
        'Gridview_Module
        '
        Me.Gridview_Module.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.col_Logiciel, Me.col_Module, Me.col_NbLicence})
        Me.Gridview_Module.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.Gridview_Module.GridControl = Me.Grid_Modules
        Me.Gridview_Module.GroupCount = 1
        Me.Gridview_Module.GroupFormat = "[#image]  {1} {2}"
        Me.Gridview_Module.Name = "Gridview_Module"
        Me.Gridview_Module.OptionsBehavior.AutoExpandAllGroups = True
        Me.Gridview_Module.OptionsCustomization.AllowColumnMoving = False
        Me.Gridview_Module.OptionsCustomization.AllowColumnResizing = False
        Me.Gridview_Module.OptionsCustomization.AllowFilter = False
        Me.Gridview_Module.OptionsCustomization.AllowGroup = False
        Me.Gridview_Module.OptionsCustomization.AllowQuickHideColumns = False
        Me.Gridview_Module.OptionsCustomization.AllowSort = False
        Me.Gridview_Module.OptionsMenu.EnableColumnMenu = False
        Me.Gridview_Module.OptionsMenu.EnableFooterMenu = False
        Me.Gridview_Module.OptionsMenu.EnableGroupPanelMenu = False
        Me.Gridview_Module.OptionsMenu.ShowAddNewSummaryItem = DevExpress.Utils.DefaultBoolean.[False]
        Me.Gridview_Module.OptionsMenu.ShowAutoFilterRowItem = False
        Me.Gridview_Module.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.Gridview_Module.OptionsView.GroupDrawMode = DevExpress.XtraGrid.Views.Grid.GroupDrawMode.Office
        Me.Gridview_Module.OptionsView.RowAutoHeight = True
        Me.Gridview_Module.OptionsView.ShowDetailButtons = False
        Me.Gridview_Module.OptionsView.ShowGroupPanel = False
        Me.Gridview_Module.OptionsView.ShowIndicator = False
        Me.Gridview_Module.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.col_Logiciel, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'col_Logiciel
        '
        Me.col_Logiciel.Caption = "Produit"
        Me.col_Logiciel.ColumnEdit = Me.LogicielComboImage
        Me.col_Logiciel.FieldName = "Logiciel"
        Me.col_Logiciel.FieldNameSortGroup = "Ordre"
        Me.col_Logiciel.Name = "col_Logiciel"
        Me.col_Logiciel.OptionsColumn.AllowEdit = False
        Me.col_Logiciel.OptionsColumn.AllowMove = False
        Me.col_Logiciel.OptionsColumn.AllowShowHide = False
        Me.col_Logiciel.OptionsColumn.AllowSize = False
        Me.col_Logiciel.OptionsColumn.ReadOnly = True
        Me.col_Logiciel.OptionsColumn.ShowInCustomizationForm = False
        Me.col_Logiciel.OptionsColumn.ShowInExpressionEditor = False
        Me.col_Logiciel.OptionsColumn.TabStop = False
        Me.col_Logiciel.OptionsFilter.AllowFilter = False
        Me.col_Logiciel.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.col_Logiciel.Visible = True
        Me.col_Logiciel.VisibleIndex = 0
        '
        'LogicielComboImage
        '
        Me.LogicielComboImage.AutoHeight = False
        Me.LogicielComboImage.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.LogicielComboImage.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Multidoc", "Multidoc", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Valnenia", "Valnenia", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Bimestim", "Bimestim", 2)})
        Me.LogicielComboImage.LargeImages = Me.MonImageCollection_Applications
        Me.LogicielComboImage.Name = "LogicielComboImage"
        '
        'col_Module
        '
        Me.col_Module.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_Module.AppearanceCell.Options.UseFont = True
        Me.col_Module.Caption = "Module"
        Me.col_Module.FieldName = "Module"
        Me.col_Module.Name = "col_Module"
        Me.col_Module.OptionsColumn.AllowEdit = False
        Me.col_Module.OptionsColumn.AllowMove = False
        Me.col_Module.OptionsColumn.AllowShowHide = False
        Me.col_Module.OptionsColumn.AllowSize = False
        Me.col_Module.OptionsColumn.ReadOnly = True
        Me.col_Module.OptionsColumn.ShowInCustomizationForm = False
        Me.col_Module.OptionsColumn.ShowInExpressionEditor = False
        Me.col_Module.OptionsColumn.TabStop = False
        Me.col_Module.OptionsFilter.AllowFilter = False
        Me.col_Module.Visible = True
        Me.col_Module.VisibleIndex = 0
        Me.col_Module.Width = 140
        '
        'col_NbLicence
        '
        Me.col_NbLicence.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.col_NbLicence.AppearanceCell.Options.UseFont = True
        Me.col_NbLicence.Caption = "Nb licence"
        Me.col_NbLicence.FieldName = "NbLicence"
        Me.col_NbLicence.Name = "col_NbLicence"
        Me.col_NbLicence.OptionsColumn.AllowEdit = False
        Me.col_NbLicence.OptionsColumn.AllowMove = False
        Me.col_NbLicence.OptionsColumn.AllowShowHide = False
        Me.col_NbLicence.OptionsColumn.AllowSize = False
        Me.col_NbLicence.OptionsColumn.ReadOnly = True
        Me.col_NbLicence.OptionsColumn.ShowInCustomizationForm = False
        Me.col_NbLicence.OptionsColumn.ShowInExpressionEditor = False
        Me.col_NbLicence.OptionsColumn.TabStop = False
        Me.col_NbLicence.OptionsFilter.AllowFilter = False
        Me.col_NbLicence.Visible = True
        Me.col_NbLicence.VisibleIndex = 1
        Me.col_NbLicence.Width = 216
        '
        'lbl_Info
        '
        Me.lbl_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Info.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Appearance.Image = CType(resources.GetObject("lbl_Info.Appearance.Image"), System.Drawing.Image)
        Me.lbl_Info.Appearance.Options.UseFont = True
        Me.lbl_Info.Appearance.Options.UseImage = True
        Me.lbl_Info.Appearance.Options.UseTextOptions = True
        Me.lbl_Info.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lbl_Info.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbl_Info.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl_Info.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl_Info.Location = New System.Drawing.Point(6, 199)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(265, 62)
        Me.lbl_Info.TabIndex = 0
        Me.lbl_Info.Text = "Le nombre de licences représente le nombre total de licences par module. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Il n'est pas possible de" & _
    " connaître le nombre de licences restantes pour chaque module."
        '
        'Group_ParametresProtection
        '
        Me.Group_ParametresProtection.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Group_ParametresProtection.AppearanceCaption.Options.UseFont = True
        Me.Group_ParametresProtection.CaptionImageOptions.Image = Global.Licence.My.Resources.Resources.signpost2
        Me.Group_ParametresProtection.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.Group_ParametresProtection.CaptionImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Group_ParametresProtection.Controls.Add(Me.lbl_ErreurJeton)
        Me.Group_ParametresProtection.Controls.Add(Me.pic_ImageTypeProtection)
        Me.Group_ParametresProtection.Controls.Add(Me.Memo_InformationsLectureLicence)
        Me.Group_ParametresProtection.Controls.Add(Me.lbl_InformationsLecteureCle)
        Me.Group_ParametresProtection.Controls.Add(Me.lbl_TypeProtection)
        Me.Group_ParametresProtection.Controls.Add(Me.icb_TypeProtection)
        Me.Group_ParametresProtection.Dock = System.Windows.Forms.DockStyle.Top
        Me.Group_ParametresProtection.Location = New System.Drawing.Point(0, 154)
        Me.Group_ParametresProtection.Name = "Group_ParametresProtection"
        Me.Group_ParametresProtection.Size = New System.Drawing.Size(657, 123)
        Me.Group_ParametresProtection.TabIndex = 0
        Me.Group_ParametresProtection.Text = "Paramètres de protection"
        '
        'lbl_ErreurJeton
        '
        Me.lbl_ErreurJeton.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ErreurJeton.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.lbl_ErreurJeton.Appearance.Image = CType(resources.GetObject("lbl_ErreurJeton.Appearance.Image"), System.Drawing.Image)
        Me.lbl_ErreurJeton.Appearance.Options.UseFont = True
        Me.lbl_ErreurJeton.Appearance.Options.UseForeColor = True
        Me.lbl_ErreurJeton.Appearance.Options.UseImage = True
        Me.lbl_ErreurJeton.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl_ErreurJeton.Location = New System.Drawing.Point(439, 30)
        Me.lbl_ErreurJeton.Name = "lbl_ErreurJeton"
        Me.lbl_ErreurJeton.Size = New System.Drawing.Size(211, 28)
        Me.lbl_ErreurJeton.TabIndex = 5
        Me.lbl_ErreurJeton.Text = "Erreur lors de la lecture du jeton"
        '
        'pic_ImageTypeProtection
        '
        Me.pic_ImageTypeProtection.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_ImageTypeProtection.Location = New System.Drawing.Point(5, 26)
        Me.pic_ImageTypeProtection.MenuManager = Me.monRibbonControl
        Me.pic_ImageTypeProtection.Name = "pic_ImageTypeProtection"
        Me.pic_ImageTypeProtection.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pic_ImageTypeProtection.Properties.Appearance.Options.UseBackColor = True
        Me.pic_ImageTypeProtection.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pic_ImageTypeProtection.Properties.ReadOnly = True
        Me.pic_ImageTypeProtection.Properties.ShowMenu = False
        Me.pic_ImageTypeProtection.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.pic_ImageTypeProtection.Size = New System.Drawing.Size(90, 90)
        Me.pic_ImageTypeProtection.TabIndex = 4
        '
        'Memo_InformationsLectureLicence
        '
        Me.Memo_InformationsLectureLicence.Location = New System.Drawing.Point(231, 61)
        Me.Memo_InformationsLectureLicence.MenuManager = Me.monRibbonControl
        Me.Memo_InformationsLectureLicence.Name = "Memo_InformationsLectureLicence"
        Me.Memo_InformationsLectureLicence.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.Memo_InformationsLectureLicence.Properties.Appearance.Options.UseBackColor = True
        Me.Memo_InformationsLectureLicence.Properties.ReadOnly = True
        Me.Memo_InformationsLectureLicence.Size = New System.Drawing.Size(419, 50)
        Me.Memo_InformationsLectureLicence.TabIndex = 1
        '
        'lbl_InformationsLecteureCle
        '
        Me.lbl_InformationsLecteureCle.Location = New System.Drawing.Point(101, 64)
        Me.lbl_InformationsLecteureCle.Name = "lbl_InformationsLecteureCle"
        Me.lbl_InformationsLecteureCle.Size = New System.Drawing.Size(125, 13)
        Me.lbl_InformationsLecteureCle.TabIndex = 2
        Me.lbl_InformationsLecteureCle.Text = "Informations sur la licence"
        '
        'lbl_TypeProtection
        '
        Me.lbl_TypeProtection.Location = New System.Drawing.Point(101, 38)
        Me.lbl_TypeProtection.Name = "lbl_TypeProtection"
        Me.lbl_TypeProtection.Size = New System.Drawing.Size(91, 13)
        Me.lbl_TypeProtection.TabIndex = 1
        Me.lbl_TypeProtection.Text = "Type de protection"
        '
        'icb_TypeProtection
        '
        Me.icb_TypeProtection.Location = New System.Drawing.Point(231, 35)
        Me.icb_TypeProtection.MenuManager = Me.monRibbonControl
        Me.icb_TypeProtection.Name = "icb_TypeProtection"
        Me.icb_TypeProtection.Properties.AllowFocused = False
        Me.icb_TypeProtection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.icb_TypeProtection.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Clé Logiciel", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Clé Rainbow", 2, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Clé SmartKey PR - Monoposte", 1, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Clé SmartKey NET - Réseau", 3, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Clé Unikey STD - Monoposte", 4, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Clé Unikey PRO - Réseau", 5, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Clé Unikey TIME - Monoposte", 6, 6)})
        Me.icb_TypeProtection.Properties.LargeImages = Me.ImageCollection_Type
        Me.icb_TypeProtection.Size = New System.Drawing.Size(202, 20)
        Me.icb_TypeProtection.TabIndex = 0
        '
        'ImageCollection_Type
        '
        Me.ImageCollection_Type.ImageStream = CType(resources.GetObject("ImageCollection_Type.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection_Type.Images.SetKeyName(0, "shield_bleu.png")
        Me.ImageCollection_Type.Images.SetKeyName(1, "shield.png")
        Me.ImageCollection_Type.Images.SetKeyName(2, "shield_orange.png")
        Me.ImageCollection_Type.Images.SetKeyName(3, "shield_rouge.png")
        Me.ImageCollection_Type.Images.SetKeyName(4, "shield_vert.png")
        Me.ImageCollection_Type.Images.SetKeyName(5, "shield_violet.png")
        Me.ImageCollection_Type.Images.SetKeyName(6, "shield_bleu_clair_16.png")
        '
        'Group_Modules
        '
        Me.Group_Modules.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Group_Modules.AppearanceCaption.Options.UseFont = True
        Me.Group_Modules.CaptionImageOptions.Image = CType(resources.GetObject("Group_Modules.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.Group_Modules.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.Group_Modules.CaptionImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Group_Modules.Controls.Add(Me.Grid_Modules)
        Me.Group_Modules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_Modules.Location = New System.Drawing.Point(0, 0)
        Me.Group_Modules.Name = "Group_Modules"
        Me.Group_Modules.Size = New System.Drawing.Size(355, 286)
        Me.Group_Modules.TabIndex = 0
        Me.Group_Modules.Text = "Liste des modules"
        '
        'Group_CleLogiciel_InfosCle
        '
        Me.Group_CleLogiciel_InfosCle.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Group_CleLogiciel_InfosCle.AppearanceCaption.Options.UseFont = True
        Me.Group_CleLogiciel_InfosCle.CaptionImageOptions.Image = CType(resources.GetObject("Group_CleLogiciel_InfosCle.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.Group_CleLogiciel_InfosCle.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.Group_CleLogiciel_InfosCle.CaptionImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.btn_Renouveller_Location_ClefLogicielle)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.lbl_DateLimite)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.txt_DateLimite)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.lbl_Etat)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.txt_EtatJeton)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.lbl_MiseAJour)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.txt_MiseAJour)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.lbl_Serie)
        Me.Group_CleLogiciel_InfosCle.Controls.Add(Me.txt_Serie)
        Me.Group_CleLogiciel_InfosCle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_CleLogiciel_InfosCle.Location = New System.Drawing.Point(0, 0)
        Me.Group_CleLogiciel_InfosCle.Name = "Group_CleLogiciel_InfosCle"
        Me.Group_CleLogiciel_InfosCle.Size = New System.Drawing.Size(292, 264)
        Me.Group_CleLogiciel_InfosCle.TabIndex = 0
        Me.Group_CleLogiciel_InfosCle.Text = "Informations sur la clé"
        '
        'btn_Renouveller_Location_ClefLogicielle
        '
        Me.btn_Renouveller_Location_ClefLogicielle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Renouveller_Location_ClefLogicielle.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Renouveller_Location_ClefLogicielle.Appearance.Options.UseFont = True
        Me.btn_Renouveller_Location_ClefLogicielle.ImageOptions.Image = Global.Licence.My.Resources.Resources.paiment_CB
        Me.btn_Renouveller_Location_ClefLogicielle.Location = New System.Drawing.Point(7, 200)
        Me.btn_Renouveller_Location_ClefLogicielle.Name = "btn_Renouveller_Location_ClefLogicielle"
        Me.btn_Renouveller_Location_ClefLogicielle.Size = New System.Drawing.Size(280, 57)
        ToolTipTitleItem11.Text = "Renouveler sa location"
        ToolTipItem10.Appearance.Image = CType(resources.GetObject("resource.Image18"), System.Drawing.Image)
        ToolTipItem10.Appearance.Options.UseImage = True
        ToolTipItem10.ImageOptions.Image = CType(resources.GetObject("resource.Image19"), System.Drawing.Image)
        ToolTipItem10.LeftIndent = 6
        ToolTipItem10.Text = "Permet de renouveler sa période de location via notre site internet."
        SuperToolTip10.Items.Add(ToolTipTitleItem11)
        SuperToolTip10.Items.Add(ToolTipItem10)
        Me.btn_Renouveller_Location_ClefLogicielle.SuperTip = SuperToolTip10
        Me.btn_Renouveller_Location_ClefLogicielle.TabIndex = 17
        Me.btn_Renouveller_Location_ClefLogicielle.Text = "Renouveler sa location"
        '
        'lbl_DateLimite
        '
        Me.lbl_DateLimite.Location = New System.Drawing.Point(5, 161)
        Me.lbl_DateLimite.Name = "lbl_DateLimite"
        Me.lbl_DateLimite.Size = New System.Drawing.Size(98, 13)
        Me.lbl_DateLimite.TabIndex = 16
        Me.lbl_DateLimite.Text = "Date limite utilisation"
        '
        'txt_DateLimite
        '
        Me.txt_DateLimite.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_DateLimite.Location = New System.Drawing.Point(121, 157)
        Me.txt_DateLimite.MenuManager = Me.monRibbonControl
        Me.txt_DateLimite.Name = "txt_DateLimite"
        Me.txt_DateLimite.Properties.ReadOnly = True
        Me.txt_DateLimite.Size = New System.Drawing.Size(166, 20)
        Me.txt_DateLimite.TabIndex = 5
        '
        'lbl_Etat
        '
        Me.lbl_Etat.Location = New System.Drawing.Point(5, 135)
        Me.lbl_Etat.Name = "lbl_Etat"
        Me.lbl_Etat.Size = New System.Drawing.Size(63, 13)
        Me.lbl_Etat.TabIndex = 14
        Me.lbl_Etat.Text = "Etat du jeton"
        '
        'txt_EtatJeton
        '
        Me.txt_EtatJeton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_EtatJeton.Location = New System.Drawing.Point(121, 131)
        Me.txt_EtatJeton.MenuManager = Me.monRibbonControl
        Me.txt_EtatJeton.Name = "txt_EtatJeton"
        Me.txt_EtatJeton.Properties.ReadOnly = True
        Me.txt_EtatJeton.Size = New System.Drawing.Size(166, 20)
        Me.txt_EtatJeton.TabIndex = 4
        '
        'lbl_MiseAJour
        '
        Me.lbl_MiseAJour.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_MiseAJour.Appearance.Options.UseFont = True
        Me.lbl_MiseAJour.Location = New System.Drawing.Point(5, 62)
        Me.lbl_MiseAJour.Name = "lbl_MiseAJour"
        Me.lbl_MiseAJour.Size = New System.Drawing.Size(96, 13)
        Me.lbl_MiseAJour.TabIndex = 12
        Me.lbl_MiseAJour.Text = "N° de mise à jour"
        '
        'txt_MiseAJour
        '
        Me.txt_MiseAJour.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_MiseAJour.Location = New System.Drawing.Point(121, 57)
        Me.txt_MiseAJour.MenuManager = Me.monRibbonControl
        Me.txt_MiseAJour.Name = "txt_MiseAJour"
        Me.txt_MiseAJour.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_MiseAJour.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.txt_MiseAJour.Properties.Appearance.Options.UseFont = True
        Me.txt_MiseAJour.Properties.Appearance.Options.UseForeColor = True
        Me.txt_MiseAJour.Properties.ReadOnly = True
        Me.txt_MiseAJour.Size = New System.Drawing.Size(166, 22)
        Me.txt_MiseAJour.TabIndex = 3
        '
        'lbl_Serie
        '
        Me.lbl_Serie.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Serie.Appearance.Options.UseFont = True
        Me.lbl_Serie.Location = New System.Drawing.Point(7, 36)
        Me.lbl_Serie.Name = "lbl_Serie"
        Me.lbl_Serie.Size = New System.Drawing.Size(44, 13)
        Me.lbl_Serie.TabIndex = 8
        Me.lbl_Serie.Text = "N° série"
        '
        'txt_Serie
        '
        Me.txt_Serie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Serie.Location = New System.Drawing.Point(121, 31)
        Me.txt_Serie.MenuManager = Me.monRibbonControl
        Me.txt_Serie.Name = "txt_Serie"
        Me.txt_Serie.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_Serie.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.txt_Serie.Properties.Appearance.Options.UseFont = True
        Me.txt_Serie.Properties.Appearance.Options.UseForeColor = True
        Me.txt_Serie.Properties.ReadOnly = True
        Me.txt_Serie.Size = New System.Drawing.Size(166, 22)
        Me.txt_Serie.TabIndex = 2
        '
        'TabControl_Informations
        '
        Me.TabControl_Informations.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TabControl_Informations.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_Informations.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_Informations.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.TabControl_Informations.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TabControl_Informations.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl_Informations.Name = "TabControl_Informations"
        Me.TabControl_Informations.SelectedTabPage = Me.TabPage_CleLogiciel
        Me.TabControl_Informations.Size = New System.Drawing.Size(292, 286)
        Me.TabControl_Informations.TabIndex = 0
        Me.TabControl_Informations.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPage_CleLogiciel, Me.TabPage_CleReseau, Me.TabPage_CleTimeSTD})
        '
        'TabPage_CleLogiciel
        '
        Me.TabPage_CleLogiciel.Controls.Add(Me.Group_CleLogiciel_InfosCle)
        Me.TabPage_CleLogiciel.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_CleLogiciel.Name = "TabPage_CleLogiciel"
        Me.TabPage_CleLogiciel.Size = New System.Drawing.Size(292, 264)
        Me.TabPage_CleLogiciel.Text = "Logiciel"
        '
        'TabPage_CleReseau
        '
        Me.TabPage_CleReseau.Controls.Add(Me.Group_InfosCleReseau)
        Me.TabPage_CleReseau.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_CleReseau.Name = "TabPage_CleReseau"
        Me.TabPage_CleReseau.Size = New System.Drawing.Size(292, 266)
        Me.TabPage_CleReseau.Text = "Réseau"
        '
        'Group_InfosCleReseau
        '
        Me.Group_InfosCleReseau.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Group_InfosCleReseau.AppearanceCaption.Options.UseFont = True
        Me.Group_InfosCleReseau.CaptionImageOptions.Image = CType(resources.GetObject("Group_InfosCleReseau.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.Group_InfosCleReseau.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.Group_InfosCleReseau.CaptionImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Group_InfosCleReseau.Controls.Add(Me.lbl_Info)
        Me.Group_InfosCleReseau.Controls.Add(Me.lbl_InfoCleReseau_Port)
        Me.Group_InfosCleReseau.Controls.Add(Me.lbl_InforReseau_Serveur)
        Me.Group_InfosCleReseau.Controls.Add(Me.txt_serveur)
        Me.Group_InfosCleReseau.Controls.Add(Me.txt_Port)
        Me.Group_InfosCleReseau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Group_InfosCleReseau.Location = New System.Drawing.Point(0, 0)
        Me.Group_InfosCleReseau.Name = "Group_InfosCleReseau"
        Me.Group_InfosCleReseau.Size = New System.Drawing.Size(292, 266)
        Me.Group_InfosCleReseau.TabIndex = 4
        Me.Group_InfosCleReseau.Text = "Configuration de la clé réseau"
        '
        'lbl_InfoCleReseau_Port
        '
        Me.lbl_InfoCleReseau_Port.Location = New System.Drawing.Point(6, 83)
        Me.lbl_InfoCleReseau_Port.Name = "lbl_InfoCleReseau_Port"
        Me.lbl_InfoCleReseau_Port.Size = New System.Drawing.Size(20, 13)
        Me.lbl_InfoCleReseau_Port.TabIndex = 1
        Me.lbl_InfoCleReseau_Port.Text = "Port"
        '
        'lbl_InforReseau_Serveur
        '
        Me.lbl_InforReseau_Serveur.Location = New System.Drawing.Point(6, 27)
        Me.lbl_InforReseau_Serveur.Name = "lbl_InforReseau_Serveur"
        Me.lbl_InforReseau_Serveur.Size = New System.Drawing.Size(38, 13)
        Me.lbl_InforReseau_Serveur.TabIndex = 0
        Me.lbl_InforReseau_Serveur.Text = "Serveur"
        '
        'txt_serveur
        '
        Me.txt_serveur.Location = New System.Drawing.Point(5, 44)
        Me.txt_serveur.MenuManager = Me.monRibbonControl
        Me.txt_serveur.Name = "txt_serveur"
        Me.txt_serveur.Size = New System.Drawing.Size(195, 20)
        Me.txt_serveur.TabIndex = 0
        '
        'txt_Port
        '
        Me.txt_Port.Location = New System.Drawing.Point(5, 100)
        Me.txt_Port.MenuManager = Me.monRibbonControl
        Me.txt_Port.Name = "txt_Port"
        Me.txt_Port.Size = New System.Drawing.Size(84, 20)
        Me.txt_Port.TabIndex = 1
        '
        'TabPage_CleTimeSTD
        '
        Me.TabPage_CleTimeSTD.Controls.Add(Me.GroupControl1)
        Me.TabPage_CleTimeSTD.Name = "TabPage_CleTimeSTD"
        Me.TabPage_CleTimeSTD.Size = New System.Drawing.Size(292, 266)
        Me.TabPage_CleTimeSTD.Text = "STD && Time"
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.GroupControl1.CaptionImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.GroupControl1.Controls.Add(Me.lbl_Renouveller_Location_ClefTime)
        Me.GroupControl1.Controls.Add(Me.txt_Type_Unikey)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.txt_numserie_Unikey)
        Me.GroupControl1.Controls.Add(Me.btn_Renouveller_Location_ClefTime)
        Me.GroupControl1.Controls.Add(Me.lblDateLimitTime)
        Me.GroupControl1.Controls.Add(Me.txt_DateLimite_Time)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(292, 266)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Informations sur la clé"
        '
        'lbl_Renouveller_Location_ClefTime
        '
        Me.lbl_Renouveller_Location_ClefTime.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_Renouveller_Location_ClefTime.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.lbl_Renouveller_Location_ClefTime.Appearance.Options.UseFont = True
        Me.lbl_Renouveller_Location_ClefTime.Appearance.Options.UseForeColor = True
        Me.lbl_Renouveller_Location_ClefTime.Appearance.Options.UseTextOptions = True
        Me.lbl_Renouveller_Location_ClefTime.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl_Renouveller_Location_ClefTime.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbl_Renouveller_Location_ClefTime.Location = New System.Drawing.Point(12, 158)
        Me.lbl_Renouveller_Location_ClefTime.Name = "lbl_Renouveller_Location_ClefTime"
        Me.lbl_Renouveller_Location_ClefTime.Size = New System.Drawing.Size(275, 26)
        Me.lbl_Renouveller_Location_ClefTime.TabIndex = 22
        Me.lbl_Renouveller_Location_ClefTime.Text = "Veuillez nous contacter au 01 23 45 67 89" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "afin de reconduire votre abonnement"
        Me.lbl_Renouveller_Location_ClefTime.Visible = False
        '
        'txt_Type_Unikey
        '
        Me.txt_Type_Unikey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Type_Unikey.Enabled = False
        Me.txt_Type_Unikey.Location = New System.Drawing.Point(132, 37)
        Me.txt_Type_Unikey.MenuManager = Me.monRibbonControl
        Me.txt_Type_Unikey.Name = "txt_Type_Unikey"
        Me.txt_Type_Unikey.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_Type_Unikey.Properties.Appearance.ForeColor = System.Drawing.Color.Teal
        Me.txt_Type_Unikey.Properties.Appearance.Options.UseFont = True
        Me.txt_Type_Unikey.Properties.Appearance.Options.UseForeColor = True
        Me.txt_Type_Unikey.Properties.ReadOnly = True
        Me.txt_Type_Unikey.Size = New System.Drawing.Size(155, 22)
        Me.txt_Type_Unikey.TabIndex = 21
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(7, 40)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl2.TabIndex = 20
        Me.LabelControl2.Text = "Type"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(7, 70)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl1.TabIndex = 19
        Me.LabelControl1.Text = "N° série"
        '
        'txt_numserie_Unikey
        '
        Me.txt_numserie_Unikey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_numserie_Unikey.Location = New System.Drawing.Point(132, 65)
        Me.txt_numserie_Unikey.MenuManager = Me.monRibbonControl
        Me.txt_numserie_Unikey.Name = "txt_numserie_Unikey"
        Me.txt_numserie_Unikey.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_numserie_Unikey.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.txt_numserie_Unikey.Properties.Appearance.Options.UseFont = True
        Me.txt_numserie_Unikey.Properties.Appearance.Options.UseForeColor = True
        Me.txt_numserie_Unikey.Properties.ReadOnly = True
        Me.txt_numserie_Unikey.Size = New System.Drawing.Size(155, 22)
        Me.txt_numserie_Unikey.TabIndex = 18
        '
        'btn_Renouveller_Location_ClefTime
        '
        Me.btn_Renouveller_Location_ClefTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Renouveller_Location_ClefTime.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btn_Renouveller_Location_ClefTime.Appearance.Options.UseFont = True
        Me.btn_Renouveller_Location_ClefTime.ImageOptions.Image = Global.Licence.My.Resources.Resources.paiment_CB
        Me.btn_Renouveller_Location_ClefTime.Location = New System.Drawing.Point(7, 202)
        Me.btn_Renouveller_Location_ClefTime.Name = "btn_Renouveller_Location_ClefTime"
        Me.btn_Renouveller_Location_ClefTime.Size = New System.Drawing.Size(280, 57)
        ToolTipTitleItem12.Text = "Renouveler sa location"
        ToolTipItem11.Appearance.Image = CType(resources.GetObject("resource.Image20"), System.Drawing.Image)
        ToolTipItem11.Appearance.Options.UseImage = True
        ToolTipItem11.ImageOptions.Image = CType(resources.GetObject("resource.Image21"), System.Drawing.Image)
        ToolTipItem11.LeftIndent = 6
        ToolTipItem11.Text = "Permet de renouveler sa période de location via notre site internet."
        SuperToolTip11.Items.Add(ToolTipTitleItem12)
        SuperToolTip11.Items.Add(ToolTipItem11)
        Me.btn_Renouveller_Location_ClefTime.SuperTip = SuperToolTip11
        Me.btn_Renouveller_Location_ClefTime.TabIndex = 17
        Me.btn_Renouveller_Location_ClefTime.Text = "Renouveler sa location"
        Me.btn_Renouveller_Location_ClefTime.Visible = False
        '
        'lblDateLimitTime
        '
        Me.lblDateLimitTime.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDateLimitTime.Appearance.Options.UseFont = True
        Me.lblDateLimitTime.Location = New System.Drawing.Point(5, 99)
        Me.lblDateLimitTime.Name = "lblDateLimitTime"
        Me.lblDateLimitTime.Size = New System.Drawing.Size(121, 13)
        Me.lblDateLimitTime.TabIndex = 16
        Me.lblDateLimitTime.Text = "Date limite utilisation"
        '
        'txt_DateLimite_Time
        '
        Me.txt_DateLimite_Time.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_DateLimite_Time.Enabled = False
        Me.txt_DateLimite_Time.Location = New System.Drawing.Point(132, 94)
        Me.txt_DateLimite_Time.MenuManager = Me.monRibbonControl
        Me.txt_DateLimite_Time.Name = "txt_DateLimite_Time"
        Me.txt_DateLimite_Time.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txt_DateLimite_Time.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txt_DateLimite_Time.Properties.Appearance.Options.UseFont = True
        Me.txt_DateLimite_Time.Properties.Appearance.Options.UseForeColor = True
        Me.txt_DateLimite_Time.Properties.AutoHeight = False
        Me.txt_DateLimite_Time.Properties.ReadOnly = True
        Me.txt_DateLimite_Time.Size = New System.Drawing.Size(155, 22)
        Me.txt_DateLimite_Time.TabIndex = 5
        '
        'be_CodeModification
        '
        Me.be_CodeModification.Dock = System.Windows.Forms.DockStyle.Left
        Me.be_CodeModification.EditValue = ""
        Me.be_CodeModification.Location = New System.Drawing.Point(5, 26)
        Me.be_CodeModification.MenuManager = Me.monRibbonControl
        Me.be_CodeModification.Name = "be_CodeModification"
        Me.be_CodeModification.Properties.Appearance.Font = New System.Drawing.Font("Consolas", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.be_CodeModification.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.be_CodeModification.Properties.Appearance.Options.UseFont = True
        Me.be_CodeModification.Properties.Appearance.Options.UseForeColor = True
        Me.be_CodeModification.Properties.Appearance.Options.UseTextOptions = True
        Me.be_CodeModification.Properties.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.be_CodeModification.Properties.AutoHeight = False
        Me.be_CodeModification.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.be_CodeModification.Size = New System.Drawing.Size(525, 34)
        Me.be_CodeModification.TabIndex = 0
        '
        'Group_CodeModif
        '
        Me.Group_CodeModif.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Group_CodeModif.AppearanceCaption.Options.UseFont = True
        Me.Group_CodeModif.CaptionImageOptions.Image = CType(resources.GetObject("Group_CodeModif.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.Group_CodeModif.CaptionImageOptions.Location = DevExpress.Utils.GroupElementLocation.AfterText
        Me.Group_CodeModif.CaptionImageOptions.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.Group_CodeModif.Controls.Add(Me.Btn_Valider_Code)
        Me.Group_CodeModif.Controls.Add(Me.be_CodeModification)
        Me.Group_CodeModif.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Group_CodeModif.Location = New System.Drawing.Point(0, 563)
        Me.Group_CodeModif.Name = "Group_CodeModif"
        Me.Group_CodeModif.Padding = New System.Windows.Forms.Padding(3)
        Me.Group_CodeModif.Size = New System.Drawing.Size(657, 65)
        Me.Group_CodeModif.TabIndex = 1
        Me.Group_CodeModif.Text = "Code d'activation de la  licence"
        '
        'Btn_Valider_Code
        '
        Me.Btn_Valider_Code.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Btn_Valider_Code.Appearance.Options.UseFont = True
        Me.Btn_Valider_Code.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btn_Valider_Code.Enabled = False
        Me.Btn_Valider_Code.ImageOptions.Image = CType(resources.GetObject("Btn_Valider_Code.ImageOptions.Image"), System.Drawing.Image)
        Me.Btn_Valider_Code.Location = New System.Drawing.Point(536, 26)
        Me.Btn_Valider_Code.Name = "Btn_Valider_Code"
        Me.Btn_Valider_Code.Size = New System.Drawing.Size(116, 34)
        ToolTipTitleItem13.Text = "Valider le code"
        ToolTipItem12.ImageOptions.Image = CType(resources.GetObject("resource.Image22"), System.Drawing.Image)
        ToolTipItem12.LeftIndent = 6
        ToolTipItem12.Text = "Cliquez ici pour valider le code licence saisi."
        SuperToolTip12.Items.Add(ToolTipTitleItem13)
        SuperToolTip12.Items.Add(ToolTipItem12)
        Me.Btn_Valider_Code.SuperTip = SuperToolTip12
        Me.Btn_Valider_Code.TabIndex = 18
        Me.Btn_Valider_Code.Text = "Valider"
        '
        'MonSplitterContainer
        '
        Me.MonSplitterContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MonSplitterContainer.IsSplitterFixed = True
        Me.MonSplitterContainer.Location = New System.Drawing.Point(0, 277)
        Me.MonSplitterContainer.Name = "MonSplitterContainer"
        '
        'MonSplitterContainer.Panel1
        '
        Me.MonSplitterContainer.Panel1.Controls.Add(Me.TabControl_Informations)
        Me.MonSplitterContainer.Panel1.Text = "Panel1"
        '
        'MonSplitterContainer.Panel2
        '
        Me.MonSplitterContainer.Panel2.Controls.Add(Me.Group_Modules)
        Me.MonSplitterContainer.Panel2.Text = "Panel2"
        Me.MonSplitterContainer.Size = New System.Drawing.Size(657, 286)
        Me.MonSplitterContainer.SplitterPosition = 292
        Me.MonSplitterContainer.TabIndex = 10
        '
        'Frm_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 650)
        Me.Controls.Add(Me.MonSplitterContainer)
        Me.Controls.Add(Me.Group_CodeModif)
        Me.Controls.Add(Me.Group_ParametresProtection)
        Me.Controls.Add(Me.StatusBar2)
        Me.Controls.Add(Me.monRibbonControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(667, 651)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(659, 651)
        Me.Name = "Frm_Main"
        Me.Ribbon = Me.monRibbonControl
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.StatusBar2
        Me.Text = "Licence des applications Talsavan"
        Me.TopMost = True
        CType(Me.monRibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pmAssistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonImageCollection_Applications, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_Modules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gridview_Module, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogicielComboImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_ParametresProtection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_ParametresProtection.ResumeLayout(False)
        Me.Group_ParametresProtection.PerformLayout()
        CType(Me.pic_ImageTypeProtection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Memo_InformationsLectureLicence.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icb_TypeProtection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_Modules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_Modules.ResumeLayout(False)
        CType(Me.Group_CleLogiciel_InfosCle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_CleLogiciel_InfosCle.ResumeLayout(False)
        Me.Group_CleLogiciel_InfosCle.PerformLayout()
        CType(Me.txt_DateLimite.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_EtatJeton.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_MiseAJour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Serie.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabControl_Informations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl_Informations.ResumeLayout(False)
        Me.TabPage_CleLogiciel.ResumeLayout(False)
        Me.TabPage_CleReseau.ResumeLayout(False)
        CType(Me.Group_InfosCleReseau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_InfosCleReseau.ResumeLayout(False)
        Me.Group_InfosCleReseau.PerformLayout()
        CType(Me.txt_serveur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_Port.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_CleTimeSTD.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txt_Type_Unikey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_numserie_Unikey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_DateLimite_Time.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.be_CodeModification.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group_CodeModif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_CodeModif.ResumeLayout(False)
        CType(Me.MonSplitterContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MonSplitterContainer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
