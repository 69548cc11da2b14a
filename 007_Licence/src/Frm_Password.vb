''' <summary>
''' Password dialog that lowercases the typed text, compares it with fixed entries to pick one of
''' two access levels or none, exposes that choice through Reponse and closes with OK or Cancel to
''' match.
''' </summary>
Public Class Frm_Password

    Enum TypeReponse
        Aucune
        CDC3
        M666
    End Enum

    Private maReponse As TypeReponse = TypeReponse.Aucune

    Friend ReadOnly Property Reponse As TypeReponse
        Get
            Reponse = maReponse
        End Get
    End Property

    Private Sub btn_Annuler_Click(sender As Object, e As EventArgs) Handles btn_Annuler.Click
        maReponse = TypeReponse.Aucune
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btn_Valider_Click(sender As Object, e As EventArgs) Handles btn_Valider.Click
        ' Two different entries both give M666; any other text, including an empty box, gives
        ' Aucune with Cancel.
        If txt_MdP.Text.ToLower = "<mot_de_passe_cdc3>" Then
            maReponse = TypeReponse.CDC3
            DialogResult = DialogResult.OK
        ElseIf txt_MdP.Text.ToLower = "<mot_de_passe_m666>" OrElse txt_MdP.Text.ToLower = "<mot_de_passe_m667>" Then
            maReponse = TypeReponse.M666
            DialogResult = DialogResult.OK
        Else
            maReponse = TypeReponse.Aucune
            DialogResult = DialogResult.Cancel
        End If

        Close()
    End Sub
End Class
