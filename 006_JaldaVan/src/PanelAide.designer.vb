<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelAide
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur de composants Windows
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur de composants Windows
    'Elle peut être modifiée à l'aide du Concepteur de composants Windows.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelAide))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.Panelbas = New System.Windows.Forms.Panel
        Me.HistoriqueVersions1 = New JaldaVan.HistoriqueVersions
        Me.lbl_Historique = New DevExpress.XtraEditors.LabelControl
        Me.Panelgauche4 = New System.Windows.Forms.Panel
        Me.ItemPanelSupport = New DevComponents.DotNetBar.ItemPanel
        Me.ButtonItemAide = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemmiseenroute = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemassistanceenligne = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemnouscontacter = New DevComponents.DotNetBar.ButtonItem
        Me.lbl_Support = New DevExpress.XtraEditors.LabelControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ItemPanelAutre = New DevComponents.DotNetBar.ItemPanel
        Me.ButtonItemlicence = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemMaj = New DevComponents.DotNetBar.ButtonItem
        Me.lbl_Autre = New DevExpress.XtraEditors.LabelControl
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.AppDescriptionLabel = New DevExpress.XtraEditors.LabelControl
        Me.AppCopyrightLabel = New DevExpress.XtraEditors.LabelControl
        Me.AppVersionLabel = New DevExpress.XtraEditors.LabelControl
        Me.lbl_Apropos = New DevExpress.XtraEditors.LabelControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.SuperTooltip_Frmaccueil = New DevComponents.DotNetBar.SuperTooltip
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        Me.Panelbas.SuspendLayout()
        Me.Panelgauche4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.Panelbas)
        Me.LayoutControl1.Controls.Add(Me.Panelgauche4)
        Me.LayoutControl1.Controls.Add(Me.Panel1)
        Me.LayoutControl1.Controls.Add(Me.Panel6)
        Me.LayoutControl1.Controls.Add(Me.Panel2)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2})
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(2198, 428, 490, 1004)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(802, 609)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'Panelbas
        '
        Me.Panelbas.BackColor = System.Drawing.Color.Transparent
        Me.Panelbas.Controls.Add(Me.HistoriqueVersions1)
        Me.Panelbas.Controls.Add(Me.lbl_Historique)
        Me.Panelbas.Location = New System.Drawing.Point(12, 310)
        Me.Panelbas.Name = "Panelbas"
        Me.Panelbas.Size = New System.Drawing.Size(778, 287)
        Me.Panelbas.TabIndex = 1
        '
        'HistoriqueVersions1
        '
        Me.HistoriqueVersions1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.HistoriqueVersions1.Appearance.Options.UseBackColor = True
        Me.HistoriqueVersions1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoriqueVersions1.Location = New System.Drawing.Point(0, 27)
        Me.HistoriqueVersions1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.HistoriqueVersions1.Name = "HistoriqueVersions1"
        Me.HistoriqueVersions1.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.HistoriqueVersions1.Size = New System.Drawing.Size(778, 260)
        Me.HistoriqueVersions1.TabIndex = 8
        '
        'lbl_Historique
        '
        Me.lbl_Historique.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Historique.Appearance.Image = Global.JaldaVan.My.Resources.Resources.rss_gray_16
        Me.lbl_Historique.Appearance.Options.UseFont = True
        Me.lbl_Historique.Appearance.Options.UseImage = True
        Me.lbl_Historique.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbl_Historique.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Historique.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl_Historique.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.lbl_Historique.LineVisible = True
        Me.lbl_Historique.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Historique.Name = "lbl_Historique"
        Me.lbl_Historique.Size = New System.Drawing.Size(778, 27)
        Me.lbl_Historique.TabIndex = 7
        Me.lbl_Historique.Text = "Historique des versions"
        '
        'Panelgauche4
        '
        Me.Panelgauche4.BackColor = System.Drawing.Color.Transparent
        Me.Panelgauche4.Controls.Add(Me.ItemPanelSupport)
        Me.Panelgauche4.Controls.Add(Me.lbl_Support)
        Me.Panelgauche4.Location = New System.Drawing.Point(12, 12)
        Me.Panelgauche4.Name = "Panelgauche4"
        Me.Panelgauche4.Size = New System.Drawing.Size(355, 250)
        Me.Panelgauche4.TabIndex = 2
        '
        'ItemPanelSupport
        '
        '
        '
        '
        Me.ItemPanelSupport.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.ItemPanelSupport.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.ItemPanelSupport.BackgroundStyle.BorderColor = System.Drawing.Color.Transparent
        Me.ItemPanelSupport.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.ItemPanelSupport.BackgroundStyle.BorderTopColor = System.Drawing.Color.Transparent
        Me.ItemPanelSupport.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanelSupport.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanelSupport.ContainerControlProcessDialogKey = True
        Me.ItemPanelSupport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ItemPanelSupport.FitButtonsToContainerWidth = True
        Me.ItemPanelSupport.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemAide, Me.ButtonItemmiseenroute, Me.ButtonItemassistanceenligne, Me.ButtonItemnouscontacter})
        Me.ItemPanelSupport.ItemSpacing = 4
        Me.ItemPanelSupport.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemPanelSupport.Location = New System.Drawing.Point(0, 27)
        Me.ItemPanelSupport.MinimumSize = New System.Drawing.Size(298, 220)
        Me.ItemPanelSupport.Name = "ItemPanelSupport"
        Me.ItemPanelSupport.Size = New System.Drawing.Size(355, 223)
        Me.ItemPanelSupport.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ItemPanelSupport.TabIndex = 7
        '
        'ButtonItemAide
        '
        Me.ButtonItemAide.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemAide.Image = Global.JaldaVan.My.Resources.Resources.help_32
        Me.ButtonItemAide.Name = "ButtonItemAide"
        Me.SuperTooltip_Frmaccueil.SetSuperTooltip(Me.ButtonItemAide, New DevComponents.DotNetBar.SuperTooltipInfo("Fichier d'aide ", "", "Cliquez ici pour afficher l'aide de {0}.", Nothing, Nothing, _
                    DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.ButtonItemAide.Tag = "1"
        Me.ButtonItemAide.Text = "<div>Aide de {0}</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font color=""#A5A5A5"">Accéder à l'aide sur l'utilisation de {0}</f" & _
            "ont>"
        '
        'ButtonItemmiseenroute
        '
        Me.ButtonItemmiseenroute.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemmiseenroute.Image = Global.JaldaVan.My.Resources.Resources.lightbulb_on_32
        Me.ButtonItemmiseenroute.Name = "ButtonItemmiseenroute"
        Me.SuperTooltip_Frmaccueil.SetSuperTooltip(Me.ButtonItemmiseenroute, New DevComponents.DotNetBar.SuperTooltipInfo("Guide de prise en main", "", "Cliquez ici pour découvrir rapidement comment créer une nouvelle afffaire.", Nothing, _
                    Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.ButtonItemmiseenroute.Tag = "2"
        Me.ButtonItemmiseenroute.Text = "<div>Guide de démarrage</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font color=""#A5A5A5"">Consulter le gui" & _
            "de de prise en main de {0}</font>"
        '
        'ButtonItemassistanceenligne
        '
        Me.ButtonItemassistanceenligne.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemassistanceenligne.Image = Global.JaldaVan.My.Resources.Resources.user_headset_32
        Me.ButtonItemassistanceenligne.Name = "ButtonItemassistanceenligne"
        Me.SuperTooltip_Frmaccueil.SetSuperTooltip(Me.ButtonItemassistanceenligne, New DevComponents.DotNetBar.SuperTooltipInfo("Assistance par internet", "", "Cliquez ici pour qu'un opérateur de la société Talsavan prenne le contrôle à dista" & _
                    "nce de votre ordinateur.", Nothing, Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.ButtonItemassistanceenligne.Tag = "1"
        Me.ButtonItemassistanceenligne.Text = "<div>Assistance en ligne</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font color=""#A5A5A5"">Permettre à" & _
            " un technicien de prendre la main sur votre ordinateur</font>"
        '
        'ButtonItemnouscontacter
        '
        Me.ButtonItemnouscontacter.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemnouscontacter.Image = Global.JaldaVan.My.Resources.Resources.megaphone_32
        Me.ButtonItemnouscontacter.Name = "ButtonItemnouscontacter"
        Me.SuperTooltip_Frmaccueil.SetSuperTooltip(Me.ButtonItemnouscontacter, New DevComponents.DotNetBar.SuperTooltipInfo("Transmettre à TALSAVAN une demande", "", "Cliquez ici pour nous envoyer une demande d'amélioration.", Nothing, Nothing, _
                    DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.ButtonItemnouscontacter.Tag = "3"
        Me.ButtonItemnouscontacter.Text = "<div>Nous contacter</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font color=""#A5A5A5"">Faites-nous savoi" & _
            "r si vous avez besoin d'aide, ou indiquez-nous comment nous pouvons améliorer {0}.</font>"
        '
        'lbl_Support
        '
        Me.lbl_Support.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Support.Appearance.Image = Global.JaldaVan.My.Resources.Resources.information_16
        Me.lbl_Support.Appearance.Options.UseFont = True
        Me.lbl_Support.Appearance.Options.UseImage = True
        Me.lbl_Support.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbl_Support.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Support.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl_Support.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.lbl_Support.LineVisible = True
        Me.lbl_Support.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Support.Name = "lbl_Support"
        Me.lbl_Support.Size = New System.Drawing.Size(355, 27)
        Me.lbl_Support.TabIndex = 6
        Me.lbl_Support.Text = "Support"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.ItemPanelAutre)
        Me.Panel1.Controls.Add(Me.lbl_Autre)
        Me.Panel1.Location = New System.Drawing.Point(381, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(409, 145)
        Me.Panel1.TabIndex = 8
        '
        'ItemPanelAutre
        '
        '
        '
        '
        Me.ItemPanelAutre.BackgroundStyle.BackColor = System.Drawing.Color.Transparent
        Me.ItemPanelAutre.BackgroundStyle.BackColor2 = System.Drawing.Color.Transparent
        Me.ItemPanelAutre.BackgroundStyle.BorderColor = System.Drawing.Color.Transparent
        Me.ItemPanelAutre.BackgroundStyle.BorderColor2 = System.Drawing.Color.Transparent
        Me.ItemPanelAutre.BackgroundStyle.BorderTopColor = System.Drawing.Color.Transparent
        Me.ItemPanelAutre.BackgroundStyle.Class = "ItemPanel"
        Me.ItemPanelAutre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanelAutre.ContainerControlProcessDialogKey = True
        Me.ItemPanelAutre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ItemPanelAutre.FitButtonsToContainerWidth = True
        Me.ItemPanelAutre.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemlicence, Me.ButtonItemMaj})
        Me.ItemPanelAutre.ItemSpacing = 4
        Me.ItemPanelAutre.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemPanelAutre.Location = New System.Drawing.Point(0, 27)
        Me.ItemPanelAutre.Name = "ItemPanelAutre"
        Me.ItemPanelAutre.Size = New System.Drawing.Size(409, 118)
        Me.ItemPanelAutre.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ItemPanelAutre.TabIndex = 7
        '
        'ButtonItemlicence
        '
        Me.ButtonItemlicence.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemlicence.Image = Global.JaldaVan.My.Resources.Resources.logo_licence_32
        Me.ButtonItemlicence.Name = "ButtonItemlicence"
        Me.SuperTooltip_Frmaccueil.SetSuperTooltip(Me.ButtonItemlicence, New DevComponents.DotNetBar.SuperTooltipInfo("Licence Talsavan", "", "Cliquez ici pour consulter et modifier votre licence {0}.", Nothing, Nothing, _
                    DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.ButtonItemlicence.Tag = "1"
        Me.ButtonItemlicence.Text = "<div>Licence Talsavan</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font color=""#A5A5A5"">Gestion de ma clé d" & _
            "e protection du logiciel {0}</font>"
        '
        'ButtonItemMaj
        '
        Me.ButtonItemMaj.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemMaj.Image = Global.JaldaVan.My.Resources.Resources.update_32
        Me.ButtonItemMaj.Name = "ButtonItemMaj"
        Me.SuperTooltip_Frmaccueil.SetSuperTooltip(Me.ButtonItemMaj, New DevComponents.DotNetBar.SuperTooltipInfo("Rechercher des mises à jour", "", "Cliquez ici pour vérifier si des mises à jour sont disponibles pour {0}.", Nothing, _
                    Nothing, DevComponents.DotNetBar.eTooltipColor.Gray))
        Me.ButtonItemMaj.Tag = "1"
        Me.ButtonItemMaj.Text = "<div>Rechercher les mises à jour</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font color=""#A5A5A5"">Récup" & _
            "érer les dernières mises à jour disponibles de {0}</font>"
        '
        'lbl_Autre
        '
        Me.lbl_Autre.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Autre.Appearance.Image = Global.JaldaVan.My.Resources.Resources.signpost2_gray_16
        Me.lbl_Autre.Appearance.Options.UseFont = True
        Me.lbl_Autre.Appearance.Options.UseImage = True
        Me.lbl_Autre.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbl_Autre.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Autre.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl_Autre.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.lbl_Autre.LineVisible = True
        Me.lbl_Autre.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Autre.Name = "lbl_Autre"
        Me.lbl_Autre.Size = New System.Drawing.Size(409, 27)
        Me.lbl_Autre.TabIndex = 6
        Me.lbl_Autre.Text = "Autre"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.AppDescriptionLabel)
        Me.Panel6.Controls.Add(Me.AppCopyrightLabel)
        Me.Panel6.Controls.Add(Me.AppVersionLabel)
        Me.Panel6.Controls.Add(Me.lbl_Apropos)
        Me.Panel6.Location = New System.Drawing.Point(381, 161)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(409, 145)
        Me.Panel6.TabIndex = 0
        '
        'AppDescriptionLabel
        '
        Me.AppDescriptionLabel.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.AppDescriptionLabel.Appearance.Options.UseForeColor = True
        Me.AppDescriptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AppDescriptionLabel.Location = New System.Drawing.Point(0, 88)
        Me.AppDescriptionLabel.Name = "AppDescriptionLabel"
        Me.AppDescriptionLabel.Padding = New System.Windows.Forms.Padding(10, 5, 5, 5)
        Me.AppDescriptionLabel.Size = New System.Drawing.Size(90, 23)
        Me.AppDescriptionLabel.TabIndex = 11
        Me.AppDescriptionLabel.Text = "%Description%"
        '
        'AppCopyrightLabel
        '
        Me.AppCopyrightLabel.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.AppCopyrightLabel.Appearance.Image = CType(resources.GetObject("AppCopyrightLabel.Appearance.Image"), System.Drawing.Image)
        Me.AppCopyrightLabel.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AppCopyrightLabel.Appearance.Options.UseForeColor = True
        Me.AppCopyrightLabel.Appearance.Options.UseImage = True
        Me.AppCopyrightLabel.Appearance.Options.UseImageAlign = True
        Me.AppCopyrightLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AppCopyrightLabel.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.AppCopyrightLabel.Location = New System.Drawing.Point(0, 50)
        Me.AppCopyrightLabel.Name = "AppCopyrightLabel"
        Me.AppCopyrightLabel.Padding = New System.Windows.Forms.Padding(10, 5, 5, 5)
        Me.AppCopyrightLabel.Size = New System.Drawing.Size(113, 38)
        Me.AppCopyrightLabel.TabIndex = 10
        Me.AppCopyrightLabel.Text = "%Copyright%"
        '
        'AppVersionLabel
        '
        Me.AppVersionLabel.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.AppVersionLabel.Appearance.Options.UseForeColor = True
        Me.AppVersionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.AppVersionLabel.Location = New System.Drawing.Point(0, 27)
        Me.AppVersionLabel.Name = "AppVersionLabel"
        Me.AppVersionLabel.Padding = New System.Windows.Forms.Padding(10, 5, 5, 5)
        Me.AppVersionLabel.Size = New System.Drawing.Size(117, 23)
        Me.AppVersionLabel.TabIndex = 8
        Me.AppVersionLabel.Text = "Version : %version%"
        '
        'lbl_Apropos
        '
        Me.lbl_Apropos.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Apropos.Appearance.Image = Global.JaldaVan.My.Resources.Resources.heart_gray_16
        Me.lbl_Apropos.Appearance.Options.UseFont = True
        Me.lbl_Apropos.Appearance.Options.UseImage = True
        Me.lbl_Apropos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lbl_Apropos.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Apropos.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl_Apropos.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.lbl_Apropos.LineVisible = True
        Me.lbl_Apropos.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Apropos.Name = "lbl_Apropos"
        Me.lbl_Apropos.Size = New System.Drawing.Size(409, 27)
        Me.lbl_Apropos.TabIndex = 7
        Me.lbl_Apropos.Text = "A propos de {0}"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel2.Location = New System.Drawing.Point(324, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(466, 20)
        Me.Panel2.TabIndex = 1
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.Panel2
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.LayoutControlItem2.Location = New System.Drawing.Point(312, 0)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(104, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(470, 24)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceGroup.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.LayoutControlGroup1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.LayoutControlGroup1.BackgroundImageVisible = True
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.EmptySpaceItem1, Me.LayoutControlItem5})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(802, 609)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.Panelgauche4
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(0, 254)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(298, 244)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(359, 298)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.Panelbas
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 298)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(104, 150)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(782, 291)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.Panel6
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(369, 149)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 149)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(104, 149)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(413, 149)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(359, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(10, 298)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.Panel1
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(369, 0)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(0, 149)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(104, 149)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(413, 149)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'SuperTooltip_Frmaccueil
        '
        Me.SuperTooltip_Frmaccueil.DefaultFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.SuperTooltip_Frmaccueil.DelayTooltipHideDuration = 850
        Me.SuperTooltip_Frmaccueil.MinimumTooltipSize = New System.Drawing.Size(300, 50)
        Me.SuperTooltip_Frmaccueil.PositionBelowControl = False
        '
        'PanelAide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Controls.Add(Me.LayoutControl1)
        Me.DoubleBuffered = True
        Me.Name = "PanelAide"
        Me.Size = New System.Drawing.Size(802, 609)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        Me.Panelbas.ResumeLayout(False)
        Me.Panelgauche4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Private WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents lbl_Historique As DevExpress.XtraEditors.LabelControl
    Private WithEvents Panel6 As System.Windows.Forms.Panel
    Private WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents lbl_Apropos As DevExpress.XtraEditors.LabelControl
    Private WithEvents Panelgauche4 As System.Windows.Forms.Panel
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Private WithEvents lbl_Support As DevExpress.XtraEditors.LabelControl
    Private WithEvents ItemPanelSupport As DevComponents.DotNetBar.ItemPanel
    Private WithEvents ButtonItemAide As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItemmiseenroute As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItemassistanceenligne As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItemnouscontacter As DevComponents.DotNetBar.ButtonItem
    Private WithEvents lbl_Autre As DevExpress.XtraEditors.LabelControl
    Private WithEvents ItemPanelAutre As DevComponents.DotNetBar.ItemPanel
    Private WithEvents ButtonItemlicence As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItemMaj As DevComponents.DotNetBar.ButtonItem
    Private WithEvents Panelbas As System.Windows.Forms.Panel
    Private WithEvents HistoriqueVersions1 As HistoriqueVersions
    Private WithEvents AppVersionLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents AppCopyrightLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents AppDescriptionLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Private WithEvents SuperTooltip_Frmaccueil As DevComponents.DotNetBar.SuperTooltip

End Class
