Imports DevExpress.XtraEditors

''' <summary>
''' Saisie du code qui reprogramme la clé de protection USB
''' </summary>
Public Class Frm_Reprogrammer
    Inherits XtraForm

#Region "Déclarations"
    ''' <summary>
    ''' Protection type handed in by the caller; the form stores it at construction.
    ''' </summary>
    Private monTypeProtection As ECIProt.Lecture.TypeCleProtection
    Private lbl_Code As LabelControl
    ''' <summary>
    ''' Friend so code outside the form can read the entered code once the dialog closes; the tests
    ''' also set its Text directly before pressing the accept button.
    ''' </summary>
    Friend WithEvents be_CodeModification As ButtonEdit
    Private WithEvents btn_Valider As SimpleButton
    Private WithEvents btn_Annuler As SimpleButton
#End Region

#Region "Constructeur"
    ''' <summary>
    ''' Builds the whole layout in code. The dialog's result comes only from the DialogResult values
    ''' on the two buttons, so no click handlers are needed.
    ''' </summary>
    Sub New(ByVal eTypeProtection As ECIProt.Lecture.TypeCleProtection)
        monTypeProtection = eTypeProtection

        lbl_Code = New LabelControl()
        be_CodeModification = New ButtonEdit()
        btn_Valider = New SimpleButton()
        btn_Annuler = New SimpleButton()

        lbl_Code.SetBounds(12, 12, 400, 13)
        lbl_Code.Text = "Veuillez saisir le code de reprogrammation de la clé :"
        be_CodeModification.SetBounds(12, 31, 400, 34)
        ' Letters are upper-cased as they are typed, so the text read back is already in capitals.
        be_CodeModification.Properties.CharacterCasing = CharacterCasing.Upper
        be_CodeModification.Font = New Font("Consolas", 18.0!, FontStyle.Bold)
        btn_Valider.SetBounds(337, 75, 75, 23)
        btn_Valider.Text = "Valider"
        btn_Valider.DialogResult = DialogResult.OK
        btn_Annuler.SetBounds(256, 75, 75, 23)
        btn_Annuler.Text = "Annuler"
        btn_Annuler.DialogResult = DialogResult.Cancel

        ' Enter presses Valider and Escape presses Annuler.
        Me.AcceptButton = btn_Valider
        Me.CancelButton = btn_Annuler
        ' 424 by 110 leaves a 12-pixel margin on both sides of the 400-wide controls (12 + 400 +
        ' 12 = 424) and 12 pixels below the buttons, which end at 98.
        Me.ClientSize = New Size(424, 110)
        Me.Controls.AddRange(New Control() {lbl_Code, be_CodeModification, btn_Valider, btn_Annuler})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Reprogrammer la clé"
    End Sub
#End Region

End Class
