<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HistoriqueVersions
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HistoriqueVersions))
        Me.GridViewHistorique = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Image = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.ImageCollectionhistorique = New DevExpress.Utils.ImageCollection(Me.components)
        Me.GridColumnVersion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnAfficher = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnLibelle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnCategorie = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControlHistorique = New DevExpress.XtraGrid.GridControl()
        Me.ImageCollectionBoutons = New DevExpress.Utils.ImageCollection(Me.components)
        Me.XtraGridBlending1 = New DevExpress.XtraGrid.Blending.XtraGridBlending()
        Me.ButtonPrecedent = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonSuivant = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridViewHistorique, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollectionhistorique, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlHistorique, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollectionBoutons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridViewHistorique
        '
        Me.GridViewHistorique.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.DetailTip.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.DetailTip.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.DetailTip.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.DetailTip.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.DetailTip.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.Empty.BackColor = System.Drawing.Color.Transparent
        Me.GridViewHistorique.Appearance.Empty.BackColor2 = System.Drawing.Color.Transparent
        Me.GridViewHistorique.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.FixedLine.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.FixedLine.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.FixedLine.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.FixedLine.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.GroupButton.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.GroupButton.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.GroupButton.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.GroupPanel.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.GroupPanel.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.GroupPanel.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.GroupRow.BackColor = System.Drawing.Color.Transparent
        Me.GridViewHistorique.Appearance.GroupRow.BackColor2 = System.Drawing.Color.Transparent
        Me.GridViewHistorique.Appearance.GroupRow.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridViewHistorique.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewHistorique.Appearance.HeaderPanel.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.HorzLine.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.HorzLine.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.HorzLine.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.HorzLine.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.Preview.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.Preview.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.Preview.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.Preview.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.Row.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.Row.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.Row.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.Row.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.RowSeparator.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.RowSeparator.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.VertLine.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.VertLine.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.VertLine.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.VertLine.Options.UseBorderColor = True
        Me.GridViewHistorique.Appearance.ViewCaption.BackColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ViewCaption.BackColor2 = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ViewCaption.BorderColor = System.Drawing.Color.White
        Me.GridViewHistorique.Appearance.ViewCaption.Options.UseBackColor = True
        Me.GridViewHistorique.Appearance.ViewCaption.Options.UseBorderColor = True
        Me.GridViewHistorique.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.GridViewHistorique.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Image, Me.GridColumnVersion, Me.GridColumnId, Me.GridColumnAfficher, Me.GridColumnType, Me.GridColumnLibelle, Me.GridColumnDate, Me.GridColumnCategorie})
        Me.GridViewHistorique.FixedLineWidth = 1
        Me.GridViewHistorique.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.None
        Me.GridViewHistorique.GridControl = Me.GridControlHistorique
        Me.GridViewHistorique.GroupCount = 1
        Me.GridViewHistorique.GroupFormat = "{0} [#image]{1} {2}"
        Me.GridViewHistorique.GroupRowHeight = 40
        Me.GridViewHistorique.LevelIndent = 0
        Me.GridViewHistorique.Name = "GridViewHistorique"
        Me.GridViewHistorique.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewHistorique.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewHistorique.OptionsBehavior.AutoExpandAllGroups = True
        Me.GridViewHistorique.OptionsBehavior.AutoSelectAllInEditor = False
        Me.GridViewHistorique.OptionsBehavior.Editable = False
        Me.GridViewHistorique.OptionsBehavior.ReadOnly = True
        Me.GridViewHistorique.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewHistorique.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewHistorique.OptionsCustomization.AllowFilter = False
        Me.GridViewHistorique.OptionsCustomization.AllowGroup = False
        Me.GridViewHistorique.OptionsCustomization.AllowQuickHideColumns = False
        Me.GridViewHistorique.OptionsCustomization.AllowSort = False
        Me.GridViewHistorique.OptionsDetail.EnableMasterViewMode = False
        Me.GridViewHistorique.OptionsDetail.ShowDetailTabs = False
        Me.GridViewHistorique.OptionsMenu.EnableColumnMenu = False
        Me.GridViewHistorique.OptionsMenu.EnableFooterMenu = False
        Me.GridViewHistorique.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridViewHistorique.OptionsMenu.ShowGroupSortSummaryItems = False
        Me.GridViewHistorique.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridViewHistorique.OptionsNavigation.UseOfficePageNavigation = False
        Me.GridViewHistorique.OptionsNavigation.UseTabKey = False
        Me.GridViewHistorique.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewHistorique.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewHistorique.OptionsSelection.EnableAppearanceHideSelection = False
        Me.GridViewHistorique.OptionsSelection.UseIndicatorForSelection = False
        Me.GridViewHistorique.OptionsView.RowAutoHeight = True
        Me.GridViewHistorique.OptionsView.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowOnlyInEditor
        Me.GridViewHistorique.OptionsView.ShowColumnHeaders = False
        Me.GridViewHistorique.OptionsView.ShowDetailButtons = False
        Me.GridViewHistorique.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridViewHistorique.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.GridViewHistorique.OptionsView.ShowGroupPanel = False
        Me.GridViewHistorique.OptionsView.ShowIndicator = False
        Me.GridViewHistorique.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumnVersion, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'Image
        '
        Me.Image.Caption = "Image"
        Me.Image.ColumnEdit = Me.RepositoryItemImageComboBox1
        Me.Image.FieldName = "Type"
        Me.Image.Name = "Image"
        Me.Image.Visible = True
        Me.Image.VisibleIndex = 0
        Me.Image.Width = 42
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RepositoryItemImageComboBox1.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "Ajout", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", "Correctif", 0)})
        Me.RepositoryItemImageComboBox1.LargeImages = Me.ImageCollectionhistorique
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        Me.RepositoryItemImageComboBox1.SmallImages = Me.ImageCollectionhistorique
        '
        'ImageCollectionhistorique
        '
        Me.ImageCollectionhistorique.ImageStream = CType(resources.GetObject("ImageCollectionhistorique.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollectionhistorique.Images.SetKeyName(0, "correctif.png")
        Me.ImageCollectionhistorique.Images.SetKeyName(1, "plus.png")
        '
        'GridColumnVersion
        '
        Me.GridColumnVersion.Caption = "Version"
        Me.GridColumnVersion.FieldName = "Version"
        Me.GridColumnVersion.Name = "GridColumnVersion"
        '
        'GridColumnId
        '
        Me.GridColumnId.Caption = "Id"
        Me.GridColumnId.FieldName = "Id"
        Me.GridColumnId.Name = "GridColumnId"
        '
        'GridColumnAfficher
        '
        Me.GridColumnAfficher.Caption = "Afficher"
        Me.GridColumnAfficher.FieldName = "Afficher"
        Me.GridColumnAfficher.Name = "GridColumnAfficher"
        '
        'GridColumnType
        '
        Me.GridColumnType.Caption = "Type"
        Me.GridColumnType.FieldName = "Type"
        Me.GridColumnType.Name = "GridColumnType"
        '
        'GridColumnLibelle
        '
        Me.GridColumnLibelle.Caption = "Libelle"
        Me.GridColumnLibelle.FieldName = "Libelle"
        Me.GridColumnLibelle.Name = "GridColumnLibelle"
        Me.GridColumnLibelle.Visible = True
        Me.GridColumnLibelle.VisibleIndex = 2
        Me.GridColumnLibelle.Width = 407
        '
        'GridColumnDate
        '
        Me.GridColumnDate.Caption = "Date"
        Me.GridColumnDate.FieldName = "Date"
        Me.GridColumnDate.Name = "GridColumnDate"
        '
        'GridColumnCategorie
        '
        Me.GridColumnCategorie.Caption = "Categorie"
        Me.GridColumnCategorie.FieldName = "Categorie"
        Me.GridColumnCategorie.Name = "GridColumnCategorie"
        Me.GridColumnCategorie.Visible = True
        Me.GridColumnCategorie.VisibleIndex = 1
        Me.GridColumnCategorie.Width = 80
        '
        'GridControlHistorique
        '
        Me.GridControlHistorique.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GridControlHistorique.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlHistorique.Location = New System.Drawing.Point(50, 4)
        Me.GridControlHistorique.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControlHistorique.MainView = Me.GridViewHistorique
        Me.GridControlHistorique.Name = "GridControlHistorique"
        Me.GridControlHistorique.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox1})
        Me.GridControlHistorique.Size = New System.Drawing.Size(584, 193)
        Me.GridControlHistorique.TabIndex = 0
        Me.GridControlHistorique.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewHistorique})
        '
        'ImageCollectionBoutons
        '
        Me.ImageCollectionBoutons.ImageSize = New System.Drawing.Size(34, 34)
        Me.ImageCollectionBoutons.ImageStream = CType(resources.GetObject("ImageCollectionBoutons.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollectionBoutons.Images.SetKeyName(0, "navigate_previous_34.png")
        Me.ImageCollectionBoutons.Images.SetKeyName(1, "navigate_previous_gray_34.png")
        Me.ImageCollectionBoutons.Images.SetKeyName(2, "navigate_next_34.png")
        Me.ImageCollectionBoutons.Images.SetKeyName(3, "navigate_next_gray_34.png")
        '
        'XtraGridBlending1
        '
        Me.XtraGridBlending1.AlphaStyles.AddReplace("GroupPanel", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("HideSelectionRow", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("HeaderPanel", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("EvenRow", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("FocusedRow", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("RowSeparator", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("OddRow", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("GroupFooter", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("SelectedRow", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("FocusedCell", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("GroupRow", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("FilterPanel", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("TopNewRow", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("Row", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("Preview", 0)
        Me.XtraGridBlending1.AlphaStyles.AddReplace("FooterPanel", 0)
        Me.XtraGridBlending1.GridControl = Me.GridControlHistorique
        '
        'ButtonPrecedent
        '
        Me.ButtonPrecedent.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPrecedent.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.ButtonPrecedent.Appearance.Options.UseBackColor = True
        Me.ButtonPrecedent.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ButtonPrecedent.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonPrecedent.ImageIndex = 0
        Me.ButtonPrecedent.ImageList = Me.ImageCollectionBoutons
        Me.ButtonPrecedent.Location = New System.Drawing.Point(0, 4)
        Me.ButtonPrecedent.Name = "ButtonPrecedent"
        Me.ButtonPrecedent.Size = New System.Drawing.Size(50, 193)
        Me.ButtonPrecedent.TabIndex = 9
        '
        'ButtonSuivant
        '
        Me.ButtonSuivant.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSuivant.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.ButtonSuivant.Appearance.Options.UseBackColor = True
        Me.ButtonSuivant.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.ButtonSuivant.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonSuivant.ImageIndex = 2
        Me.ButtonSuivant.ImageList = Me.ImageCollectionBoutons
        Me.ButtonSuivant.Location = New System.Drawing.Point(634, 4)
        Me.ButtonSuivant.Name = "ButtonSuivant"
        Me.ButtonSuivant.Size = New System.Drawing.Size(50, 193)
        Me.ButtonSuivant.TabIndex = 11
        '
        'HistoriqueVersions
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GridControlHistorique)
        Me.Controls.Add(Me.ButtonPrecedent)
        Me.Controls.Add(Me.ButtonSuivant)
        Me.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Name = "HistoriqueVersions"
        Me.Padding = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.Size = New System.Drawing.Size(684, 201)
        CType(Me.GridViewHistorique, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollectionhistorique, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlHistorique, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollectionBoutons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents GridViewHistorique As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Private WithEvents ImageCollectionhistorique As DevExpress.Utils.ImageCollection
    Private WithEvents GridColumnVersion As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumnId As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumnAfficher As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumnType As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumnLibelle As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumnDate As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridColumnCategorie As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents Image As DevExpress.XtraGrid.Columns.GridColumn
    Private WithEvents GridControlHistorique As DevExpress.XtraGrid.GridControl
    Private WithEvents ImageCollectionBoutons As DevExpress.Utils.ImageCollection
    Private WithEvents XtraGridBlending1 As DevExpress.XtraGrid.Blending.XtraGridBlending
    Friend WithEvents ButtonPrecedent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonSuivant As DevExpress.XtraEditors.SimpleButton
End Class
