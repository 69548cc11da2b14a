<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Password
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Password))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txt_MdP = New DevExpress.XtraEditors.TextEdit()
        Me.btn_Valider = New DevExpress.XtraEditors.SimpleButton()
        Me.btn_Annuler = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.txt_MdP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(140, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Veuillez saisir le mot de passe"
        '
        'txt_MdP
        '
        Me.txt_MdP.Location = New System.Drawing.Point(12, 31)
        Me.txt_MdP.Name = "txt_MdP"
        Me.txt_MdP.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_MdP.Size = New System.Drawing.Size(265, 20)
        Me.txt_MdP.TabIndex = 0
        '
        'btn_Valider
        '
        Me.btn_Valider.Image = CType(resources.GetObject("btn_Valider.Image"), System.Drawing.Image)
        Me.btn_Valider.Location = New System.Drawing.Point(202, 57)
        Me.btn_Valider.Name = "btn_Valider"
        Me.btn_Valider.Size = New System.Drawing.Size(75, 23)
        Me.btn_Valider.TabIndex = 2
        Me.btn_Valider.Text = "Valider"
        '
        'btn_Annuler
        '
        Me.btn_Annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Annuler.Image = CType(resources.GetObject("btn_Annuler.Image"), System.Drawing.Image)
        Me.btn_Annuler.Location = New System.Drawing.Point(121, 57)
        Me.btn_Annuler.Name = "btn_Annuler"
        Me.btn_Annuler.Size = New System.Drawing.Size(75, 23)
        Me.btn_Annuler.TabIndex = 1
        Me.btn_Annuler.Text = "Annuler"
        '
        'Frm_Password
        '
        Me.AcceptButton = Me.btn_Valider
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Annuler
        Me.ClientSize = New System.Drawing.Size(283, 86)
        Me.Controls.Add(Me.txt_MdP)
        Me.Controls.Add(Me.btn_Valider)
        Me.Controls.Add(Me.btn_Annuler)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Password"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Saisie du mot de passe"
        CType(Me.txt_MdP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents btn_Annuler As DevExpress.XtraEditors.SimpleButton
    Private WithEvents btn_Valider As DevExpress.XtraEditors.SimpleButton
    Private WithEvents txt_MdP As DevExpress.XtraEditors.TextEdit
End Class
