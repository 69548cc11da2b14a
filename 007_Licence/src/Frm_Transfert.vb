Imports DevExpress.XtraEditors
Imports System.Windows.Forms
Imports ECIControl

Public Class Frm_Transfert


    Const MSG_TITLE As String = "Transfert de licence"


    Public Structure tInformationsLicence
        Dim strApplication As String
        Dim strNumMaJ As String
        Dim strNumSerie As String
    End Structure


    Private infosLicence As tInformationsLicence


    Public Sub New(mesInformations As tInformationsLicence)

        'Cet appel est requis par le concepteur.
        InitializeComponent()

        'Par défaut
        infosLicence = mesInformations

        'On vide le code
        be_Code.Text = ""
    End Sub


    Private Sub MonWizardControl_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) _
    Handles MonWizardControl.FinishClick
        Me.Close()
    End Sub


    Private Sub MonWizardControl_NextClick(sender As System.Object, e As DevExpress.XtraWizard.WizardCommandButtonClickEventArgs) _
        Handles MonWizardControl.NextClick

        'Si vers page cible
        If CType(e, DevExpress.XtraWizard.WizardPageEventArgs).Page.Name = Page_InfosPCible.Name Then

            'Demande de confirmation
            If XtraMessageBox.Show("Votre licence va être transférée sur le PC possèdant le numéro de série [" & txt_NumSerie.Text & "] et sera désactivée sur votre ordinateur." & vbCrLf & vbCrLf &
                                   "Êtes-vous sûr de vouloir continuer ?", MSG_TITLE, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then

                'on ne sort pas
                e.Handled = True

            End If
        End If

    End Sub


    Private Sub MonWizardControl_SelectedPageChanged(sender As System.Object, e As DevExpress.XtraWizard.WizardPageChangedEventArgs) _
            Handles MonWizardControl.SelectedPageChanged
        Try

            Select Case CType(e, DevExpress.XtraWizard.WizardPageEventArgs).Page.Name

                Case Page_Verification.Name
                    ' gestion des actions pour la page de contrôles
                    TesterPeutContinuer()


                Case Page_InfosPCible.Name
                    ' gestion des actions pour la page du PC cible
                    TesterCibleOk()


                ' Page_Fin has AllowBack = False, so the move runs only once per wizard. Any
                ' exception is shown through MessageErreur, and the wizard stays on the page.
                Case Page_Fin.Name
                    ' gestion des actions pour la page de déplacement
                    Deplacer()

            End Select

        Catch ex As Exception

            MessageErreur(ex.Message, MSG_TITLE, "ChangementDePage", MessageBoxIcon.Hand)

        End Try

    End Sub


    Private Sub TesterPeutContinuer()

        ' With no selection the index is -1 : as for "Non", the next page stays closed.
        Select Case rg_Verification.SelectedIndex

            Case -1, 0
                ' applications non installées : on ne peut pas passer à la page suivante
                Page_Verification.AllowNext = False

            Case 1
                ' applications installées : on peut passer à la page suivante
                Page_Verification.AllowNext = True

        End Select

    End Sub

    ''' <summary>
    ''' This is called when the page is entered and again on every text change in either field.
    ''' </summary>
    Private Sub TesterCibleOk()
        ' vérification que les deux zones du PC cible sont remplies

        ' à priori on ne peut pas passer à la page suivante
        Page_InfosPCible.AllowNext = False

        ' si les deux champs sont remplis
        If txt_MaJ.Text.Trim() <> "" AndAlso txt_NumSerie.Text.Trim() <> "" Then

            'on continue
            Page_InfosPCible.AllowNext = True

        Else

            'sinon on bloque
            Page_InfosPCible.AllowNext = False

        End If

    End Sub

    Private Sub Deplacer()

        '------------------------------------------------------------------------------------------------------------------------------------
        '------------------------------------------------ PRE-CONTROLE ------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------------------------------------
        ' initialisation des variables
        Dim strMaJCible As String
        Dim strNumSerieCible As String
        Dim InfosProtec As ECIProt.Lecture.sParametresECIProt = Nothing
        Dim codeProtection As Protection = Nothing
        Dim paramsProt As Protection.sParametres = Nothing
        Dim strCodeCible As String = ""
        Dim strMessageErreur As String = ""


        ' on vide le code
        be_Code.Text = ""
        ' on crée notre instance de la protection Control_Produit
        codeProtection = New Protection

        ' on récupère les informations de la licence
        InfosProtec.CodeProduit = infosLicence.strApplication
        InfosProtec.PathDossierAppli = My.Application.Info.DirectoryPath
        InfosProtec = g_ECIPROT.LireCleLogiciel(InfosProtec, True)
        Dim strDateLimite As String
        ' soit un jeton standard 1 x sollicitations, soit un jeton en mode mois
        Select Case InfosProtec.EtatJeton

            Case Protection.TypeEtatJeton.Standard
                ' Standard tokens have no date limit, so this fixed value is passed in its place.
                strDateLimite = "110678"

            Case Protection.TypeEtatJeton.Mois
                strDateLimite = CStr(InfosProtec.DateLimite)

            ' Any other token state means the licence isn't active, so no code is generated and
            ' nothing is deactivated.
            Case Else
                '    autre chose => erreur
                strMessageErreur = "Impossible de déplacer votre licence." & vbCrLf & vbCrLf &
                                    "Votre licence doit être active pour que vous puissiez la déplacer !"
                GoTo GotoFinDePreControle

        End Select

        ' si la somme des modules vaut 0, la licence ne contient aucun module
        If InfosProtec.Valeur <= 0 Then

            strMessageErreur = "Impossible de déplacer votre licence." & vbCrLf & vbCrLf &
                               "Votre licence actuelle est bien active, mais elle ne contient aucun module !"
            GoTo GotoFinDePreControle

        End If


        '------------------------------------------------------------------------------------------------------------------------------------
        '------------------------------------------------ GENERATION CODE ET DESACTIVATION ----------------------------------------------------
        '------------------------------------------------------------------------------------------------------------------------------------
        If strMessageErreur = "" Then

            strMaJCible = Trim(txt_MaJ.Text)
            strNumSerieCible = Trim(txt_NumSerie.Text)
            ' The target code is generated before the local licence is deactivated. An empty
            ' result jumps to the label and skips the deactivation below, so the licence stays
            ' active on this computer.
            strCodeCible = codeProtection.GenererCode(True, "MOT_DE_PASSE", "utilisateur", CStr(InfosProtec.EtatJeton),
                                       strMaJCible, "", strDateLimite, CStr(InfosProtec.Valeur), strNumSerieCible)
            If strCodeCible = "" Then
                strMessageErreur = "Impossible de générer le code, les paramètres sont invalides ou en dehors des paramètres autorisés !"
                GoTo GotoFinDePreControle
            End If
        End If

        ' This runs only when no earlier check has jumped to the label. The unlock code is built
        ' from this computer's own update and serial numbers, with a Blocage state and a value of
        ' "0".
        Dim strCodeDeverouillage As String = codeProtection.GenererCode(True, "MOT_DE_PASSE", "utilisateur", Protection.TypeEtatJeton.Blocage,
                                                                            infosLicence.strNumMaJ, "", "", "0", infosLicence.strNumSerie)

        ' création du code de déblocage
        paramsProt.CodeProduit = infosLicence.strApplication
        paramsProt.PathDossierAppli = My.Application.Info.DirectoryPath
        paramsProt.CodeModification = strCodeDeverouillage
        paramsProt.NumMAJ = infosLicence.strNumMaJ
        paramsProt.NumSerie = infosLicence.strNumSerie

        ' deblocage de la licence 
        paramsProt = codeProtection.Executer(Protection.TypeAction.DeBlocageLicence, paramsProt)
        ' A nonzero ErreurNum replaces the generated code with the error text, so the target code
        ' is never shown.
        If paramsProt.ErreurNum <> 0 Then
            ' si erreur dans le déblocage de la licence => MESSAGE
            strMessageErreur = "Erreur n°" & paramsProt.ErreurNum & " lors de la tentative de blocage de la licence actuelle" & vbCrLf & vbCrLf & paramsProt.ErreurDescription

        End If


GotoFinDePreControle:

        ' si erreur, on affiche le message et on sort 
        If strMessageErreur <> "" Then

            ' On any error the copy button is hidden and the code box stays empty, because it was
            ' cleared when Deplacer started.
            lbl_Fin.Text = "<b><color=""red"">" & strMessageErreur & "</color> </b>"
            lbl_AttentionFin.Visible = False
            lbl_RemarqueFin.Visible = False
            be_Code.Properties.ReadOnly = True
            be_Code.Properties.Buttons(0).Visible = False

        Else

            ' on rend visible le bouton de copie du code
            be_Code.Properties.Buttons(0).Visible = True

            ' on affiche ce qu'il faut dans la page de FIN
            be_Code.Text = "@" & strCodeCible

        End If

    End Sub


    Private Function QueNumerique(strCaractere As Char, Optional blnAutoriserVirgule As Boolean = True) As Boolean

        ' And binds tighter than Or, so blnAutoriserVirgule gates only '.' and ','. Digits, space
        ' (32), non-breaking space (160) and backspace (8) are always accepted.
        If Asc(strCaractere) >= 48 And Asc(strCaractere) <= 57 Or (Asc(strCaractere) = 46 Or Asc(strCaractere) = 44) And blnAutoriserVirgule Or
            Asc(strCaractere) = 32 Or Asc(strCaractere) = 160 Or
            Asc(strCaractere) = 8 Then

            QueNumerique = True

        Else

            Beep()
            QueNumerique = False

        End If

    End Function

    '=============================================================
    '                    evènements
    '=============================================================

    Private Sub InstallationEffectueeChanged(sender As Object, e As EventArgs) Handles rg_Verification.SelectedIndexChanged

        TesterPeutContinuer()

    End Sub


    Private Sub VerifierNumeroMaJ(sender As Object, e As KeyPressEventArgs) Handles txt_MaJ.KeyPress

        ' Passing False rejects '.' and ','. A rejected key beeps and is swallowed.
        If Not QueNumerique(e.KeyChar, False) Then e.Handled = True

    End Sub

    Private Sub ModificationDonnees(sender As Object, e As EventArgs) Handles txt_MaJ.TextChanged, txt_NumSerie.TextChanged

        TesterCibleOk()

    End Sub


    Private Sub CopierCode(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles be_Code.ButtonClick

        Try
            ' copier le code dans le presse papier
            Clipboard.SetText(be_Code.Text)
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "CopierCode", MessageBoxIcon.Hand)
        End Try

    End Sub


End Class
