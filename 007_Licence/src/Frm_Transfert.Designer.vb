<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Transfert
    Inherits DevExpress.XtraEditors.XtraForm

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Transfert))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.MonWizardControl = New DevExpress.XtraWizard.WizardControl()
        Me.Page_Accueil = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.Page_Verification = New DevExpress.XtraWizard.WizardPage()
        Me.rg_Verification = New DevExpress.XtraEditors.RadioGroup()
        Me.lbl_Verification = New DevExpress.XtraEditors.LabelControl()
        Me.Page_Fin = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.lbl_AttentionFin = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_Fin = New DevExpress.XtraEditors.LabelControl()
        Me.be_Code = New DevExpress.XtraEditors.ButtonEdit()
        Me.lbl_RemarqueFin = New DevExpress.XtraEditors.LabelControl()
        Me.Page_InfosPCible = New DevExpress.XtraWizard.WizardPage()
        Me.lbl_RemarquePageCible = New DevExpress.XtraEditors.LabelControl()
        Me.txt_NumSerie = New DevExpress.XtraEditors.TextEdit()
        Me.lbl_NumSerie = New DevExpress.XtraEditors.LabelControl()
        Me.txt_MaJ = New DevExpress.XtraEditors.TextEdit()
        Me.lbl_MaJ = New DevExpress.XtraEditors.LabelControl()
        CType(Me.MonWizardControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MonWizardControl.SuspendLayout()
        Me.Page_Verification.SuspendLayout()
        CType(Me.rg_Verification.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page_Fin.SuspendLayout()
        CType(Me.be_Code.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Page_InfosPCible.SuspendLayout()
        CType(Me.txt_NumSerie.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_MaJ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MonWizardControl
        '
        Me.MonWizardControl.CancelText = "Annuler"
        Me.MonWizardControl.Controls.Add(Me.Page_Accueil)
        Me.MonWizardControl.Controls.Add(Me.Page_Verification)
        Me.MonWizardControl.Controls.Add(Me.Page_Fin)
        Me.MonWizardControl.Controls.Add(Me.Page_InfosPCible)
        Me.MonWizardControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MonWizardControl.FinishText = "Terminé"
        Me.MonWizardControl.Image = CType(resources.GetObject("MonWizardControl.Image"), System.Drawing.Image)
        Me.MonWizardControl.ImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MonWizardControl.Location = New System.Drawing.Point(0, 0)
        Me.MonWizardControl.Name = "MonWizardControl"
        Me.MonWizardControl.NextText = "Suivant >"
        Me.MonWizardControl.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.Page_Accueil, Me.Page_Verification, Me.Page_InfosPCible, Me.Page_Fin})
        Me.MonWizardControl.PreviousText = "< Précédent"
        Me.MonWizardControl.Size = New System.Drawing.Size(596, 351)
        Me.MonWizardControl.Text = "Assistant de transfert de licence"
        '
        'Page_Accueil
        '
        Me.Page_Accueil.IntroductionText = resources.GetString("Page_Accueil.IntroductionText")
        Me.Page_Accueil.Name = "Page_Accueil"
        Me.Page_Accueil.ProceedText = "Cliquez sur suivant pour continuer"
        Me.Page_Accueil.Size = New System.Drawing.Size(379, 218)
        Me.Page_Accueil.Text = "Assistant de transfert de licence"
        '
        'Page_Verification
        '
        Me.Page_Verification.Controls.Add(Me.rg_Verification)
        Me.Page_Verification.Controls.Add(Me.lbl_Verification)
        Me.Page_Verification.DescriptionText = "Contrôle des éléments"
        Me.Page_Verification.Name = "Page_Verification"
        Me.Page_Verification.Size = New System.Drawing.Size(564, 206)
        Me.Page_Verification.Text = "Transfert de votre licence"
        '
        'rg_Verification
        '
        Me.rg_Verification.Location = New System.Drawing.Point(60, 55)
        Me.rg_Verification.Name = "rg_Verification"
        Me.rg_Verification.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rg_Verification.Properties.Appearance.Options.UseBackColor = True
        Me.rg_Verification.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rg_Verification.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Non, je n'ai pas encore installé les applications Talsavan sur le nouvel ordinateur."), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Oui, les applications sont installées sur le nouveau poste")})
        Me.rg_Verification.Size = New System.Drawing.Size(411, 96)
        Me.rg_Verification.TabIndex = 1
        '
        'lbl_Verification
        '
        Me.lbl_Verification.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Verification.Location = New System.Drawing.Point(7, 16)
        Me.lbl_Verification.Name = "lbl_Verification"
        Me.lbl_Verification.Size = New System.Drawing.Size(514, 13)
        Me.lbl_Verification.TabIndex = 0
        Me.lbl_Verification.Text = "Avez-vous installé les applications que vous souhaitez transférer sur le nouvel o" &
    "rdinateur ?"
        '
        'Page_Fin
        '
        Me.Page_Fin.AllowBack = False
        Me.Page_Fin.Controls.Add(Me.lbl_AttentionFin)
        Me.Page_Fin.Controls.Add(Me.lbl_Fin)
        Me.Page_Fin.Controls.Add(Me.be_Code)
        Me.Page_Fin.Controls.Add(Me.lbl_RemarqueFin)
        Me.Page_Fin.FinishText = ""
        Me.Page_Fin.Name = "Page_Fin"
        Me.Page_Fin.ProceedText = ""
        Me.Page_Fin.Size = New System.Drawing.Size(379, 218)
        Me.Page_Fin.Text = "Transfert de licence terminé"
        '
        'lbl_AttentionFin
        '
        Me.lbl_AttentionFin.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbl_AttentionFin.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lbl_AttentionFin.Appearance.Image = CType(resources.GetObject("lbl_AttentionFin.Appearance.Image"), System.Drawing.Image)
        Me.lbl_AttentionFin.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_AttentionFin.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lbl_AttentionFin.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lbl_AttentionFin.ImageAlignToText = CType(2, DevExpress.XtraEditors.ImageAlignToText)
        Me.lbl_AttentionFin.Location = New System.Drawing.Point(13, 108)
        Me.lbl_AttentionFin.Name = "lbl_AttentionFin"
        Me.lbl_AttentionFin.Size = New System.Drawing.Size(352, 36)
        Me.lbl_AttentionFin.TabIndex = 8
        Me.lbl_AttentionFin.Text = "Notez bien le code. Il ne vous est fourni qu'une fois si vous le perdez vous ne p" &
    "ourrez pas utiliser votre licence ! "
        '
        'lbl_Fin
        '
        Me.lbl_Fin.AllowHtmlString = True
        Me.lbl_Fin.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lbl_Fin.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Fin.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Fin.Name = "lbl_Fin"
        Me.lbl_Fin.Size = New System.Drawing.Size(379, 70)
        Me.lbl_Fin.TabIndex = 7
        Me.lbl_Fin.Text = "<b><color=""red"">Le déplacement de la licence a correctement fonctionné ! </color><" &
    "/b>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Voici le code qui va vous servir à activer votre licence sur l'or" &
    "dinateur cible"
        '
        'be_Code
        '
        Me.be_Code.EditValue = "ABCDE0123456"
        Me.be_Code.Location = New System.Drawing.Point(13, 72)
        Me.be_Code.Name = "be_Code"
        Me.be_Code.Properties.Appearance.Font = New System.Drawing.Font("Consolas", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.be_Code.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(151, Byte), Integer))
        Me.be_Code.Properties.Appearance.Options.UseFont = True
        Me.be_Code.Properties.Appearance.Options.UseForeColor = True
        Me.be_Code.Properties.Appearance.Options.UseTextOptions = True
        Me.be_Code.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        ToolTipTitleItem1.Text = "Copier"
        ToolTipItem1.Appearance.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipItem1.Appearance.Options.UseImage = True
        ToolTipItem1.Image = CType(resources.GetObject("ToolTipItem1.Image"), System.Drawing.Image)
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "Copie le code dans le presse papier"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.be_Code.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(0, DevExpress.XtraEditors.Controls.ButtonPredefines), "", -1, True, True, False, CType(2, DevExpress.XtraEditors.ImageLocation), CType(resources.GetObject("be_Code.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, SuperToolTip1, True)})
        Me.be_Code.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.be_Code.Size = New System.Drawing.Size(352, 34)
        Me.be_Code.TabIndex = 6
        '
        'lbl_RemarqueFin
        '
        Me.lbl_RemarqueFin.Appearance.Font = New System.Drawing.Font("Tahoma", 7.25!)
        Me.lbl_RemarqueFin.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_RemarqueFin.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lbl_RemarqueFin.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lbl_RemarqueFin.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_RemarqueFin.Location = New System.Drawing.Point(0, 186)
        Me.lbl_RemarqueFin.Name = "lbl_RemarqueFin"
        Me.lbl_RemarqueFin.Size = New System.Drawing.Size(379, 32)
        Me.lbl_RemarqueFin.TabIndex = 5
        Me.lbl_RemarqueFin.Text = "Remarque : Lors de la saisie du code sur le poste cible veuillez bien faire attent" &
    "ion à la distinction entre la lettre ""O"" et le chiffre ""0"""
        '
        'Page_InfosPCible
        '
        Me.Page_InfosPCible.Controls.Add(Me.lbl_RemarquePageCible)
        Me.Page_InfosPCible.Controls.Add(Me.txt_NumSerie)
        Me.Page_InfosPCible.Controls.Add(Me.lbl_NumSerie)
        Me.Page_InfosPCible.Controls.Add(Me.txt_MaJ)
        Me.Page_InfosPCible.Controls.Add(Me.lbl_MaJ)
        Me.Page_InfosPCible.DescriptionText = "Collecte des informations du nouvel ordinateur"
        Me.Page_InfosPCible.Name = "Page_InfosPCible"
        Me.Page_InfosPCible.Size = New System.Drawing.Size(564, 206)
        Me.Page_InfosPCible.Text = "Transfert de votre licence"
        '
        'lbl_RemarquePageCible
        '
        Me.lbl_RemarquePageCible.Appearance.Font = New System.Drawing.Font("Tahoma", 7.25!)
        Me.lbl_RemarquePageCible.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_RemarquePageCible.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lbl_RemarquePageCible.AutoSizeMode = CType(1, DevExpress.XtraEditors.LabelAutoSizeMode)
        Me.lbl_RemarquePageCible.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_RemarquePageCible.Location = New System.Drawing.Point(0, 151)
        Me.lbl_RemarquePageCible.Name = "lbl_RemarquePageCible"
        Me.lbl_RemarquePageCible.Size = New System.Drawing.Size(564, 55)
        Me.lbl_RemarquePageCible.TabIndex = 4
        Me.lbl_RemarquePageCible.Text = resources.GetString("lbl_RemarquePageCible.Text")
        '
        'txt_NumSerie
        '
        Me.txt_NumSerie.Location = New System.Drawing.Point(3, 86)
        Me.txt_NumSerie.Name = "txt_NumSerie"
        Me.txt_NumSerie.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_NumSerie.Size = New System.Drawing.Size(100, 20)
        Me.txt_NumSerie.TabIndex = 3
        '
        'lbl_NumSerie
        '
        Me.lbl_NumSerie.AllowHtmlString = True
        Me.lbl_NumSerie.Location = New System.Drawing.Point(3, 66)
        Me.lbl_NumSerie.Name = "lbl_NumSerie"
        Me.lbl_NumSerie.Size = New System.Drawing.Size(325, 13)
        Me.lbl_NumSerie.TabIndex = 2
        Me.lbl_NumSerie.Text = "Veuillez saisir le <color=""red"">numéro de <b>série</b></color> de la licence de <" &
    "color=""red""> l'ordinateur cible</color> :"
        '
        'txt_MaJ
        '
        Me.txt_MaJ.EditValue = "0"
        Me.txt_MaJ.Location = New System.Drawing.Point(3, 23)
        Me.txt_MaJ.Name = "txt_MaJ"
        Me.txt_MaJ.Size = New System.Drawing.Size(47, 20)
        Me.txt_MaJ.TabIndex = 1
        '
        'lbl_MaJ
        '
        Me.lbl_MaJ.AllowHtmlString = True
        Me.lbl_MaJ.Location = New System.Drawing.Point(3, 3)
        Me.lbl_MaJ.Name = "lbl_MaJ"
        Me.lbl_MaJ.Size = New System.Drawing.Size(363, 13)
        Me.lbl_MaJ.TabIndex = 0
        Me.lbl_MaJ.Text = "Veuillez saisir le <color=""red""> numéro de<b> mise à jour</b></color> de la licence " &
    "de <color=""red""> l'ordinateur cible</color> :"
        '
        'Frm_Transfert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 351)
        Me.Controls.Add(Me.MonWizardControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Transfert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transfert de votre licence"
        CType(Me.MonWizardControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MonWizardControl.ResumeLayout(False)
        Me.Page_Verification.ResumeLayout(False)
        Me.Page_Verification.PerformLayout()
        CType(Me.rg_Verification.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page_Fin.ResumeLayout(False)
        CType(Me.be_Code.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Page_InfosPCible.ResumeLayout(False)
        Me.Page_InfosPCible.PerformLayout()
        CType(Me.txt_NumSerie.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_MaJ.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents MonWizardControl As DevExpress.XtraWizard.WizardControl
    Private WithEvents Page_Verification As DevExpress.XtraWizard.WizardPage
    Private WithEvents Page_Accueil As DevExpress.XtraWizard.WelcomeWizardPage
    Private WithEvents rg_Verification As DevExpress.XtraEditors.RadioGroup
    Private WithEvents lbl_Verification As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbl_NumSerie As DevExpress.XtraEditors.LabelControl
    Private WithEvents txt_NumSerie As DevExpress.XtraEditors.TextEdit
    Private WithEvents txt_MaJ As DevExpress.XtraEditors.TextEdit
    Private WithEvents lbl_MaJ As DevExpress.XtraEditors.LabelControl
    Private WithEvents Page_Fin As DevExpress.XtraWizard.CompletionWizardPage
    Private WithEvents Page_InfosPCible As DevExpress.XtraWizard.WizardPage
    Private WithEvents lbl_RemarquePageCible As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbl_RemarqueFin As DevExpress.XtraEditors.LabelControl
    Private WithEvents lbl_Fin As DevExpress.XtraEditors.LabelControl
    Private WithEvents be_Code As DevExpress.XtraEditors.ButtonEdit
    Private WithEvents lbl_AttentionFin As DevExpress.XtraEditors.LabelControl
End Class
