<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Synchronisation_Contact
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Synchronisation_Contact))
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.lblInfosActionContacts = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBarControl_GmailContacts = New DevExpress.XtraEditors.ProgressBarControl()
        Me.Dst_Synchro_Gmail1 = New Synchronisation_Gmail2.Dst_Synchro_Gmail()
        Me.SynchrO_GMAILTableAdapter1 = New Synchronisation_Gmail2.Dst_Synchro_GmailTableAdapters.SYNCHRO_GMAILTableAdapter()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LabelControlTitre = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControlInfosCompteGmail = New DevExpress.XtraEditors.LabelControl()
        Me.Dst_Contacts1 = New Synchronisation_Gmail2.Dst_Contacts()
        Me.ContactTableAdapter1 = New Synchronisation_Gmail2.Dst_ContactsTableAdapters.CONTACTTableAdapter()
        Me.ContacT_INTERLOCUTEURTableAdapter1 = New Synchronisation_Gmail2.Dst_ContactsTableAdapters.CONTACT_INTERLOCUTEURTableAdapter()
        Me.btnAnnuler = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.ProgressBarControl_GmailContacts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dst_Synchro_Gmail1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dst_Contacts1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ReflectionImage1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(0, 0)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(87, 123)
        Me.ReflectionImage1.TabIndex = 8
        '
        'lblInfosActionContacts
        '
        Me.lblInfosActionContacts.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblInfosActionContacts.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblInfosActionContacts.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblInfosActionContacts.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.lblInfosActionContacts.LineLocation = DevExpress.XtraEditors.LineLocation.Top
        Me.lblInfosActionContacts.Location = New System.Drawing.Point(125, 102)
        Me.lblInfosActionContacts.Name = "lblInfosActionContacts"
        Me.lblInfosActionContacts.Size = New System.Drawing.Size(431, 13)
        Me.lblInfosActionContacts.TabIndex = 11
        Me.lblInfosActionContacts.Text = "Initialisation de la connexion ..."
        '
        'ProgressBarControl_GmailContacts
        '
        Me.ProgressBarControl_GmailContacts.Location = New System.Drawing.Point(123, 70)
        Me.ProgressBarControl_GmailContacts.Name = "ProgressBarControl_GmailContacts"
        Me.ProgressBarControl_GmailContacts.Properties.ShowTitle = True
        Me.ProgressBarControl_GmailContacts.Size = New System.Drawing.Size(506, 25)
        Me.ProgressBarControl_GmailContacts.TabIndex = 10
        '
        'Dst_Synchro_Gmail1
        '
        Me.Dst_Synchro_Gmail1.DataSetName = "Dst_Synchro_Gmail"
        Me.Dst_Synchro_Gmail1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SynchrO_GMAILTableAdapter1
        '
        Me.SynchrO_GMAILTableAdapter1.ClearBeforeFill = True
        '
        'LabelControlTitre
        '
        Me.LabelControlTitre.Appearance.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControlTitre.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControlTitre.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelControlTitre.LineLocation = DevExpress.XtraEditors.LineLocation.Bottom
        Me.LabelControlTitre.LineOrientation = DevExpress.XtraEditors.LabelLineOrientation.Horizontal
        Me.LabelControlTitre.LineVisible = True
        Me.LabelControlTitre.Location = New System.Drawing.Point(87, 0)
        Me.LabelControlTitre.Name = "LabelControlTitre"
        Me.LabelControlTitre.Size = New System.Drawing.Size(536, 34)
        Me.LabelControlTitre.TabIndex = 13
        Me.LabelControlTitre.Text = "Synchronisation des Contacts Gmail  ..."
        '
        'LabelControlInfosCompteGmail
        '
        Me.LabelControlInfosCompteGmail.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControlInfosCompteGmail.Appearance.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelControlInfosCompteGmail.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelControlInfosCompteGmail.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControlInfosCompteGmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelControlInfosCompteGmail.Dock = System.Windows.Forms.DockStyle.Right
        Me.LabelControlInfosCompteGmail.Location = New System.Drawing.Point(548, 34)
        Me.LabelControlInfosCompteGmail.Margin = New System.Windows.Forms.Padding(10)
        Me.LabelControlInfosCompteGmail.Name = "LabelControlInfosCompteGmail"
        Me.LabelControlInfosCompteGmail.Size = New System.Drawing.Size(75, 13)
        Me.LabelControlInfosCompteGmail.TabIndex = 15
        Me.LabelControlInfosCompteGmail.Text = "Compte Gmail : "
        '
        'Dst_Contacts1
        '
        Me.Dst_Contacts1.DataSetName = "Dst_Contacts"
        Me.Dst_Contacts1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ContactTableAdapter1
        '
        Me.ContactTableAdapter1.ClearBeforeFill = True
        '
        'ContacT_INTERLOCUTEURTableAdapter1
        '
        Me.ContacT_INTERLOCUTEURTableAdapter1.ClearBeforeFill = True
        '
        'btnAnnuler
        '
        Me.btnAnnuler.Image = CType(resources.GetObject("btnAnnuler.Image"), System.Drawing.Image)
        Me.btnAnnuler.Location = New System.Drawing.Point(554, 98)
        Me.btnAnnuler.Name = "btnAnnuler"
        Me.btnAnnuler.Size = New System.Drawing.Size(75, 23)
        Me.btnAnnuler.TabIndex = 16
        Me.btnAnnuler.Text = "Annuler"
        '
        'Synchronisation_Contact
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(633, 123)
        Me.Controls.Add(Me.btnAnnuler)
        Me.Controls.Add(Me.LabelControlInfosCompteGmail)
        Me.Controls.Add(Me.LabelControlTitre)
        Me.Controls.Add(Me.lblInfosActionContacts)
        Me.Controls.Add(Me.ProgressBarControl_GmailContacts)
        Me.Controls.Add(Me.ReflectionImage1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Synchronisation_Contact"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Synchronisation des Contacts"
        CType(Me.ProgressBarControl_GmailContacts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dst_Synchro_Gmail1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dst_Contacts1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents lblInfosActionContacts As DevExpress.XtraEditors.LabelControl
    Private WithEvents ProgressBarControl_GmailContacts As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents Dst_Contacts1 As Dst_Contacts
    Friend WithEvents Dst_Synchro_Gmail1 As Dst_Synchro_Gmail
    Friend WithEvents ContactTableAdapter1 As Synchronisation_Gmail2.Dst_ContactsTableAdapters.CONTACTTableAdapter
    Friend WithEvents SynchrO_GMAILTableAdapter1 As Synchronisation_Gmail2.Dst_Synchro_GmailTableAdapters.SYNCHRO_GMAILTableAdapter
    Private WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Private WithEvents LabelControlTitre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControlInfosCompteGmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ContacT_INTERLOCUTEURTableAdapter1 As Synchronisation_Gmail2.Dst_ContactsTableAdapters.CONTACT_INTERLOCUTEURTableAdapter
    Private WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents btnAnnuler As DevExpress.XtraEditors.SimpleButton
End Class
