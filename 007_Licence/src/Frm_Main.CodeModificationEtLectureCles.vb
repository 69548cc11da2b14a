' Handles the licence screen's key operations: applying a modification code typed by the user,
' blocking the current software licence, reading hardware and network protection keys, and saving
' or restoring the network key's server settings. The code box's TextChanged handler checks the
' input and enables the validate button. A click or the Enter key then runs the validation
' handler, which picks a branch from monTypeProtection, fills a parameter structure, calls
' Executer and refreshes the display through LectureProtection. The key readers append status text
' to Memo_InformationsLectureLicence, and the network reader also rebuilds m_mesModules, so these
' share the form's fields and the global protection objects.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports PRIVILIXApp.Declarations
Imports PRIVILIXControl
Imports PRIVILIXProt
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports Programmation_Unikey
Imports System.Runtime.CompilerServices

Partial Public Class Frm_Main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Modification du code de déblocage"

    ''' <summary>
    ''' Three separate If blocks, not ElseIf, so one call could run more than one branch if the
    ''' LectureProtection call that ends each branch changes monTypeProtection. The button Click and
    ''' the box's own button both land here, and so does the Enter key through
    ''' ValiderCodeModification_Key.
    ''' </summary>
    Private Sub ValiderCodeModification_Clic(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Valider_Code.Click, be_CodeModification.ButtonClick
        Dim cECIPROT As New PRIVILIXControl.Protection
        Dim oParam As New PRIVILIXControl.Protection.sParametres, cReturn As New PRIVILIXControl.Protection.sParametres

        Try
            ' Software token branch: the code goes through ePRIVILIX_MAJ with the product,
            ' version, serial and update number of m_o_Jeton, plus customer details read from the
            ' registry.
            If monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eBoiteNoire_v3 Then
                ' Verif.. champ
                If be_CodeModification.Text.Trim = "" Then
                    ' Empty or whitespace-only input ends the handler with no message and no
                    ' LectureProtection call.
                    Exit Sub
                End If

                ' remove  @ if found
                If be_CodeModification.Text.Chars(0) = "@" Then
                    ' Only a leading @ triggers this, but Replace then strips every @, e.g.
                    ' "@AB@C" becomes "ABC"; assigning Text also re-runs the TextChanged check in
                    ' ModifierCodeModification.
                    be_CodeModification.Text = be_CodeModification.Text.Replace("@", "")
                End If

                oParam.CodeModification = Trim(be_CodeModification.Text)

                ' The code is stored before Executer runs, so it is kept even when the change
                ' fails; the value name joins the application name, "_MAJ" and the current update
                ' number, e.g. application "X" with update "3" gives "X_MAJ3".
                g_Registre.Ecrire(g_ECIPROT.REGISTRE_LICENCE & "\CodeActivation", m_strApplicationEnCours & "_MAJ" & txt_MiseAJour.Text, be_CodeModification.Text, Nothing)

                oParam.PathDossierAppli = My.Application.Info.DirectoryPath
                oParam.CodeProduit = m_o_Jeton.CodeProduit
                oParam.Version = m_o_Jeton.Version
                oParam.NumSerie = m_o_Jeton.NumSerie
                oParam.NumMAJ = m_o_Jeton.NumMAJ

                ' Each registry read falls back to an empty string, and Adresse2 is always sent
                ' blank.
                oParam.Entreprise = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtSociete", "", Nothing)
                oParam.Nom = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtNom", "", Nothing)
                oParam.Prenom = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtPrenom", "", Nothing)
                oParam.Adresse1 = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtAdresse", "", Nothing)
                oParam.Adresse2 = ""
                oParam.CodePostal = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtCodePostal", "", Nothing)
                oParam.Ville = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtVille", "", Nothing)
                oParam.Pays = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtPays", "", Nothing)
                oParam.Tel = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtTelephone", "", Nothing)
                oParam.Fax = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtFax", "", Nothing)
                oParam.Mail = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtMail", "", Nothing)
                ' The outcome comes back in a separate structure; ErreurNum = 0 means success and
                ' anything else is shown with its description.
                cReturn = cECIPROT.Executer(Protection.TypeAction.ePRIVILIX_MAJ, oParam)


                If cReturn.ErreurNum = 0 Then
                    XtraMessageBox.Show("Modification effectuée avec succès !", "Succès", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' On success the form shows the serial and update number returned by the call,
                    ' and the button stays disabled until the text changes again.
                    txt_Serie.Text = cReturn.NumSerie
                    txt_MiseAJour.Text = cReturn.NumMAJ
                    Btn_Valider_Code.Enabled = False
                Else
                    XtraMessageBox.Show("Erreur n°" & cReturn.ErreurNum & "" & vbCrLf & vbCrLf & cReturn.ErreurDescription, _
                    "Erreur de modification du jeton", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Runs whether the change succeeded or not, so the screen always reflects the key
                ' as it now reads.
                LectureProtection()
            End If

            ' USB key branch: the product code and version are fixed to "1", the serial comes from
            ' the key read, and the code is sent through ePRIVILIX_DCM.
            If monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_UCR_STD_v1 _
            Or monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_UCR_PRO_v1 Then
                ' Verif.. champ
                If be_CodeModification.Text.Trim = "" Then
                    Exit Sub
                End If

                ' remove  @ if found
                If be_CodeModification.Text.Chars(0) = "@" Then
                    be_CodeModification.Text = be_CodeModification.Text.Replace("@", "")
                End If

                oParam.PathDossierAppli = My.Application.Info.DirectoryPath
                oParam.CodeProduit = "1"
                oParam.Version = "1"
                oParam.NumSerie = g_ECIPROT.LireCleUNIKEYSTD.NumSerie
                ' CDbl compares the serial's numeric value, not its length, and a non-numeric
                ' serial throws into the Catch below. Above 6, the first five characters are kept
                ' and the last digit is appended, e.g. "1234567" gives "12345" & 7 = "123457".
                If CDbl(oParam.NumSerie) > 6 Then
                    oParam.NumSerie = Strings.Left(oParam.NumSerie, 5) & Val(Strings.Right(oParam.NumSerie, 1))
                End If
                oParam.CodeModification = be_CodeModification.Text
                oParam.NumMAJ = 0
                ' The date and value logic below reads EtatJeton, DateLimite and Valeur from
                ' oParam, not from cReturn.
                cReturn = cECIPROT.Executer(Protection.TypeAction.ePRIVILIX_DCM, oParam)

                If cReturn.ErreurNum = 0 Then
                    ' A new cls_Unikey object replaces m_o_UNIKEY after each successful call and
                    ' receives the value written below.
                    m_o_UNIKEY = New cls_Unikey

                    If Not m_o_UNIKEY Is Nothing AndAlso Not m_o_UNIKEY Is DBNull.Value Then
                        'mise à jour date dans le "jeton" forcer la mise à jour 
                        If monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_UCR_STD_v1 Then
                            ' Standard key only: a blocked virtual token sets the limit to
                            ' Date.MinValue, a finished token sets it to Date.MaxValue and zeroes
                            ' the value, and any other state copies DateLimite.
                            If oParam.EtatJeton = Protection.TypeEtatJeton.eJeton_Bloque_Virtuel_Sup Then
                                m_o_UNIKEY.Date_Limit_Max = Date.MinValue
                            ElseIf oParam.EtatJeton = Protection.TypeEtatJeton.eJeton_Fin Then
                                m_o_UNIKEY.Date_Limit_Max = Date.MaxValue
                                oParam.Valeur = 0
                            Else
                                m_o_UNIKEY.Date_Limit_Max = oParam.DateLimite
                            End If
                        End If

                        'licence MULTI-dOc
                        If monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_UCR_PRO_v1 _
                        AndAlso oParam.EtatJeton = Protection.TypeEtatJeton.eJeton_Fin Then
                            oParam.Valeur = 0
                        End If

                        ' The success message and the clearing of the box depend on Ecrire
                        ' returning True; on False nothing is shown, but the button is still
                        ' disabled below.
                        If m_o_UNIKEY.Ecrire(oParam.Valeur) Then
                            XtraMessageBox.Show("Modification effectuée avec succès !", "Succès", _
                          MessageBoxButtons.OK, MessageBoxIcon.Information)
                            be_CodeModification.Text = ""
                        End If
                    End If
                    Btn_Valider_Code.Enabled = False
                Else
                    XtraMessageBox.Show("Erreur n°" & cReturn.ErreurNum & "" & vbCrLf & vbCrLf & cReturn.ErreurDescription, _
                                        "Erreur de modification de la clef ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                'appel de la lecture de la clef
                LectureProtection()
            End If

            'KEYS
            If (monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_PR_v1 Or monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_NET_v1 Or monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_NET_Pro_v1) Then
                ' Verif.. champ
                If be_CodeModification.Text.Trim = "" Then
                    Exit Sub
                End If

                ' remove  @ if found
                If be_CodeModification.Text.Chars(0) = "@" Then
                    be_CodeModification.Text = be_CodeModification.Text.Replace("@", "")
                End If

                oParam.PathDossierAppli = My.Application.Info.DirectoryPath
                oParam.CodeProduit = "1"
                oParam.Version = "1"
                oParam.NumSerie = g_ECIPROT.LireCleUNIKEYSTD.NumSerie
                If CDbl(oParam.NumSerie) > 6 Then
                    oParam.NumSerie = Strings.Left(oParam.NumSerie, 5) & Val(Strings.Right(oParam.NumSerie, 1))
                End If
                oParam.CodeModification = be_CodeModification.Text
                oParam.NumMAJ = 0
                cReturn = cECIPROT.Executer(Protection.TypeAction.ePRIVILIX_DCM, oParam)

                If cReturn.ErreurNum = 0 Then

                    m_o_UNIKEY = New cls_Unikey

                    If Not m_o_UNIKEY Is Nothing AndAlso Not m_o_UNIKEY Is DBNull.Value Then
                        'mise à jour date dans le "jeton" forcer la mise à jour 
                        If monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_UCR_STD_v1 Then
                            If oParam.EtatJeton = Protection.TypeEtatJeton.eJeton_Bloque_Virtuel_Sup Then
                                m_o_UNIKEY.Date_Limit_Max = Date.MinValue
                            ElseIf oParam.EtatJeton = Protection.TypeEtatJeton.eJeton_Fin Then
                                m_o_UNIKEY.Date_Limit_Max = Date.MaxValue
                                oParam.Valeur = 0
                            Else
                                m_o_UNIKEY.Date_Limit_Max = oParam.DateLimite
                            End If
                        End If

                        'licence MULTI-dOc
                        If monTypeProtection = PRIVILIXProt.Lecture.TypeCleProtection.eKeys_NET_v1 _
                        AndAlso oParam.EtatJeton = Protection.TypeEtatJeton.eJeton_Fin Then
                            oParam.Valeur = 0
                        End If

                        If m_o_UNIKEY.Ecrire(oParam.Valeur) Then
                            XtraMessageBox.Show("Modification effectuée avec succès !", "Succès", _
                          MessageBoxButtons.OK, MessageBoxIcon.Information)
                            be_CodeModification.Text = ""
                        End If
                    End If
                    Btn_Valider_Code.Enabled = False
                Else
                    XtraMessageBox.Show("Erreur n°" & cReturn.ErreurNum & "" & vbCrLf & vbCrLf & cReturn.ErreurDescription, _
                    "Erreur de modification de la clef ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                'appel de la lecture de la clef
                LectureProtection()
            End If

        Catch ex As Exception
            ' Any exception, including a failed CDbl on the serial, is reported with this
            ' handler's name and ends the call without LectureProtection.
            MessageErreur(ex.Message, MSG_TITLE, "ValiderCodeModification_Clic", MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every edit and decides the button state: empty text shows the pink error style and
    ''' disables the button, a code rejected by TesterValiditeCodeModification does the same, and a
    ''' valid code shows green with the default border and enables the button.
    ''' </summary>
    Private Sub ModifierCodeModification(ByVal sender As Object, ByVal e As System.EventArgs) Handles be_CodeModification.TextChanged
        Try
            'Testé inopérant s'il y a un un texte déjà rempli par le logiciel
            If m_blnChargementEnCours Then Exit Sub
            If be_CodeModification.Text.Length <= 0 Then
                Btn_Valider_Code.Enabled = False
                be_CodeModification.ForeColor = Color.FromArgb(230, 132, 151)
                be_CodeModification.Properties.BorderStyle = BorderStyles.Simple
                be_CodeModification.Properties.Appearance.BorderColor = Color.FromArgb(230, 132, 151)
                Exit Sub
            End If

            'Pour être sur qu'il n'y ait pas de @
            Dim strTemp As String
            ' The @ is stripped only from a local copy for the check; the box keeps it, and the
            ' click handler removes it before use.
            strTemp = be_CodeModification.Text.Replace("@", "")
            'Test sur la taille du numéro de MAJ saisi
            If Not g_ECIPROT.TesterValiditeCodeModification(strTemp, monTypeProtection) Then
                be_CodeModification.ForeColor = Color.FromArgb(230, 132, 151)
                be_CodeModification.Properties.Appearance.BorderColor = Color.FromArgb(230, 132, 151)
                be_CodeModification.Properties.BorderStyle = BorderStyles.Simple
                Btn_Valider_Code.Enabled = False
                Exit Sub
            End If

            be_CodeModification.ForeColor = Color.FromArgb(118, 167, 151)
            be_CodeModification.Properties.BorderStyle = BorderStyles.Default
            Btn_Valider_Code.Enabled = True
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "ModifierCodeModification", MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ValiderCodeModification_Key(sender As Object, e As KeyEventArgs) Handles be_CodeModification.KeyDown
        Try
            ' Enter submits only when the last text check enabled the button; sender and e are
            ' passed as Nothing, and the click handler does not read them.
            If (e.KeyCode = Keys.Enter AndAlso Btn_Valider_Code.Enabled = True) Then
                ValiderCodeModification_Clic(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "ValiderCodeModification_Key", MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Detruit le jeton en plaçant la date courante en date max de lecture du jeton
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DestructionCle()
        ' The memo is cleared first, so the text appended by the later LectureProtection call
        ' starts fresh.
        Me.Memo_InformationsLectureLicence.Text = ""

        Dim cECIPROT As New PRIVILIXControl.Protection,
            cReturn As New PRIVILIXControl.Protection.sParametres
        Dim strValeurCleRetour As String
        Dim cParam As New Lecture.sParametresECIProt,
            cRetour As New Lecture.sParametresECIProt
        cParam.CodeProduit = m_strApplicationEnCours
        cParam.PathDossierAppli = My.Application.Info.DirectoryPath
        ' Reads the software licence for the running application to get the current modification
        ' code, update number and token state used to build the blocking code.
        cRetour = g_ECIPROT.LireCleLogiciel(cParam, True)

        ' Two nested GenererCode calls: the inner one builds a code from fixed inputs with the
        ' form's update number and serial, and its result becomes an input of the outer call
        ' together with the licence's CodeModification and NumMAJ. Exceptions here are outside the
        ' Try and reach the caller.
        strValeurCleRetour = cECIPROT.GenererCode(True, cECIPROT.GenererCode(True, "<SECRET>", "UtilisateurA", 3, Me.txt_MiseAJour.Text, "", "", 0, Me.txt_Serie.Text), cRetour.CodeModification, 3, "25", "", "", cRetour.NumMAJ, Me.txt_Serie.Text)


        If cRetour.EtatJeton = Protection.TypeEtatJeton.eJeton_Bloque_Virtuel_Sup Then
            ' Clé est bloquée
        End If

        If (cRetour.EtatJeton = Protection.TypeEtatJeton.eJeton_Restreint _
         Or cRetour.EtatJeton = Protection.TypeEtatJeton.eJeton_Test) Then
            Dim strdateMax As String = CStr(cRetour.DateLimite)
        End If

        Dim cParam2 As New PRIVILIXControl.Protection.sParametres

        Dim cECIPROT2 As New PRIVILIXControl.Protection, cRetour2 As New PRIVILIXControl.Protection.sParametres

        Try

            cParam2.CodeModification = Trim(strValeurCleRetour)

            ' Stores the text of the code box, not the generated code, under the same value name
            ' the validation handler uses.
            g_Registre.Ecrire(g_ECIPROT.REGISTRE_LICENCE & "\CodeActivation", m_strApplicationEnCours & "_MAJ" & txt_MiseAJour.Text, be_CodeModification.Text, Nothing)

            cParam2.PathDossierAppli = My.Application.Info.DirectoryPath
            ' The product code here is the application name, whereas the validation handler takes
            ' it from m_o_Jeton.
            cParam2.CodeProduit = m_strApplicationEnCours
            cParam2.NumSerie = txt_Serie.Text
            ' Val turns a non-numeric update field into 0 instead of throwing.
            cParam2.NumMAJ = Val(txt_MiseAJour.Text)

            cParam2.Entreprise = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtSociete", "", Nothing)
            cParam2.Nom = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtNom", "", Nothing)
            cParam2.Prenom = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtPrenom", "", Nothing)
            cParam2.Adresse1 = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtAdresse", "", Nothing)
            cParam2.Adresse2 = ""
            cParam2.CodePostal = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtCodePostal", "", Nothing)
            cParam2.Ville = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtVille", "", Nothing)
            cParam2.Pays = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtPays", "", Nothing)
            cParam2.Tel = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtTelephone", "", Nothing)
            cParam2.Fax = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtFax", "", Nothing)
            cParam2.Mail = g_Registre.Lire(g_ECIPROT.REGISTRE_LICENCE, "txtMail", "", Nothing)

            ' Sends the generated code through the same MAJ action used for a typed code, which is
            ' how the current licence is blocked.
            cRetour2 = cECIPROT2.Executer(Protection.TypeAction.ePRIVILIX_MAJ, cParam2)

            ' Only a failure is reported; a successful block shows no message, and the refreshed
            ' display is the only feedback.
            If cRetour2.ErreurNum <> 0 Then
                Dim msg As String = "Erreur n°" + cRetour2.ErreurNum.ToString + " lors de la tentative de blocage de la licence actuelle" + vbCrLf + vbCrLf + cRetour2.ErreurDescription
                XtraMessageBox.Show(msg, MSG_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            'lancement de la lecture de protection
            LectureProtection()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The memo is appended to, not cleared, so the caller decides whether earlier text stays.
    ''' There is no Try here, so exceptions go to the caller.
    ''' </summary>
    Private Sub Lire_Rainbow()
        Dim lngCodeErreur As Double
        Dim lngCodeErreurLectureCle As Double

        'Lecture de la clé physique Rainbow
        lngCodeErreur = g_ECIPROT.LireClePhysique_Rainbow()
        lngCodeErreurLectureCle = lngCodeErreur

        'Si on force la lecture de la cle
        If m_bln_ForcerLectureCle Then
            ' When forcing, the raw read result and the constant 3 go to Lire_Cle_Physique, and
            ' its result only drives the module display; the memo message below still uses the raw
            ' result.
            lngCodeErreurLectureCle = g_ECIPROT.Lire_Cle_Physique(CInt(lngCodeErreur), 3)
        End If

        'Vérification des modules dont l'approbation est autorisée
        AfficherModuleAutorise(CInt(lngCodeErreurLectureCle))

        'Analyse du résultat de la lecture
        If lngCodeErreur >= 0 Then
            Me.Memo_InformationsLectureLicence.Text += "Lecture de la clé RainBow terminée" + vbCrLf + vbCrLf
        Else
            Me.Memo_InformationsLectureLicence.Text += "Problème n°" + CStr(lngCodeErreur) + " lors de la lecture de la clé RainBow." + vbCrLf + "Description du problème : "
            If lngCodeErreur = -1 Then
                Me.Memo_InformationsLectureLicence.Text += "Clé Rainbow introuvable. Vérifiez qu'elle est bien connectée à votre poste."
            Else
                Me.Memo_InformationsLectureLicence.Text += "A voir..."
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same sequence as the previous reader, with the constant 6 for the forced read, but wrapped
    ''' in a Try so errors are shown here.
    ''' </summary>
    Private Sub Lire_Smartkey_PR()
        Dim lngCodeErreur As Double
        Dim lngCodeErreurLectureCle As Double

        Try

            'Lecture de la clé physique Eutron
            lngCodeErreur = g_ECIPROT.LireClePhysique_Eutron()
            lngCodeErreurLectureCle = lngCodeErreur

            'Si on force la lecture de la cle
            If (m_bln_ForcerLectureCle = True) Then
                lngCodeErreurLectureCle = g_ECIPROT.Lire_Cle_Physique(CInt(lngCodeErreur), 6)
            End If

            'Vérification des modules dont l'approbation est autorisée
            AfficherModuleAutorise(CInt(lngCodeErreurLectureCle))

            'Analyse du résultat de la lecture
            If lngCodeErreur >= 0 Then
                Me.Memo_InformationsLectureLicence.Text += "Lecture de la clé Eutron terminée" + vbCrLf + vbCrLf
            Else
                Me.Memo_InformationsLectureLicence.Text += "Problème n°" + CStr(lngCodeErreur) + " lors de la lecture de la clé Eutron." + vbCrLf + "Description du problème : "
                ' -1 is again the "key not found" case; any other negative code gets generic text.
                If lngCodeErreur = -1 Then
                    Me.Memo_InformationsLectureLicence.Text += "Clé Eutron introuvable. Vérifiez qu'elle est bien connectée à votre poste."
                Else
                    Me.Memo_InformationsLectureLicence.Text += "A voir..."
                End If
            End If
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "Lire_Smartkey_PR", MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Parses the stored network setting written by Enregistrer_REG_SMARTKEY_Reseau, "TCPIP server
    ''' port": the second space-separated part fills the server field and the third the port; an
    ''' empty setting or missing parts leave the fields as they are.
    ''' </summary>
    Private Sub Recuperer_REG_SMARTKEY_Reseau()
        Try
            Dim strClef As String = g_ECIPROT.REGISTRE_SMARTKEY_NET
            'On décompose le string avec l'espace comme séparateur
            If (strClef <> "") Then
                Dim tabClef() As String = strClef.Split(" "c)
                If (tabClef.GetLength(0) > 1) Then
                    txt_serveur.Text = tabClef(1)
                End If
                If (tabClef.GetLength(0) > 2) Then
                    txt_Port.Text = tabClef(2)
                End If
            End If
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "Recuperer_REG_SMARTKEY_Reseau", MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Enregistrer_REG_SMARTKEY_Reseau()
        Try
            ' Trimming keeps one space between parts, so an empty server gives "TCPIP  2000",
            ' which splits back into "TCPIP", "", "2000" and restores an empty server with port
            ' 2000.
            g_ECIPROT.REGISTRE_SMARTKEY_NET = "TCPIP " + txt_serveur.Text.Trim + " " + txt_Port.Text.Trim
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "Enregistrer_REG_SMARTKEY_Reseau", MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds m_mesModules from scratch: one row per entry of Liste_Nom_Modules, each filled by
    ''' its own network read, with a display name, a product group and an Ordre (0 to 3) that groups
    ''' modules of the same product.
    ''' </summary>
    Private Sub Lire_Smartkey_NET()
        Dim iCodeErreur As Integer
        Dim strTexte As String = ""

        m_mesModules.Rows.Clear()

        For Each oModule In g_ECIPROT.Liste_Nom_Modules
            ' strTexte is declared once before the loop and is not cleared between modules.
            iCodeErreur = g_ECIPROT.LireModuleCleReseau(oModule.Key, strTexte)

            Dim oLigne2 As DataRow
            oLigne2 = m_mesModules.NewRow

            ' A module key not matched here still adds a row, but leaves Module, Logiciel and
            ' Ordre unset.
            Select Case oModule.Key
                Case PRIVILIXApp.Declarations.TypeModule.DESCRIPTIF
                    oLigne2("Module") = "Descriptif"
                    oLigne2("Logiciel") = "Multidoc"
                    oLigne2("Ordre") = 0
                Case PRIVILIXApp.Declarations.TypeModule.ESTIMATIF
                    oLigne2("Module") = "Estimatif"
                    oLigne2("Logiciel") = "Multidoc"
                    oLigne2("Ordre") = 0
                Case PRIVILIXApp.Declarations.TypeModule.QUANTITATIF
                    oLigne2("Module") = "Quantitatif"
                    oLigne2("Logiciel") = "Multidoc"
                    oLigne2("Ordre") = 0
                Case PRIVILIXApp.Declarations.TypeModule.DIGITAL
                    oLigne2("Module") = "Digital"
                    oLigne2("Logiciel") = "Multidoc"
                    oLigne2("Ordre") = 0
                Case PRIVILIXApp.Declarations.TypeModule.ANALYSE_D_OFFRE
                    oLigne2("Module") = "Analyse des offres"
                    oLigne2("Logiciel") = "Multidoc"
                    oLigne2("Ordre") = 0
                Case PRIVILIXApp.Declarations.TypeModule.BATISSEUR
                    oLigne2("Module") = "Bati-C"
                    oLigne2("Logiciel") = "Multidoc"
                    oLigne2("Ordre") = 0
                Case PRIVILIXApp.Declarations.TypeModule.GESTION_DES_PLANNING
                    oLigne2("Module") = "Planning"
                    oLigne2("Logiciel") = "Multidoc"
                    oLigne2("Ordre") = 0

                Case PRIVILIXApp.Declarations.TypeModule.GESTION_COMMERCIALE
                    oLigne2("Module") = "Base"
                    oLigne2("Logiciel") = "Valnenia"
                    oLigne2("Ordre") = 1
                Case PRIVILIXApp.Declarations.TypeModule.FACTURATION
                    oLigne2("Module") = "Facture"
                    oLigne2("Logiciel") = "Valnenia"
                    oLigne2("Ordre") = 1
                Case PRIVILIXApp.Declarations.TypeModule.GESTION_DE_TEMPS
                    oLigne2("Module") = "Gestion de temps"
                    oLigne2("Logiciel") = "Valnenia"
                    oLigne2("Ordre") = 1
                Case PRIVILIXApp.Declarations.TypeModule.SUIVI_DE_CHANTIER
                    oLigne2("Module") = "Suivi de chantier"
                    oLigne2("Logiciel") = "Valnenia"
                    oLigne2("Ordre") = 1
                Case PRIVILIXApp.Declarations.TypeModule.CRC
                    oLigne2("Module") = "CRC"
                    oLigne2("Logiciel") = "Valnenia"
                    oLigne2("Ordre") = 1

                Case PRIVILIXApp.Declarations.TypeModule.Bimestim
                    oLigne2("Logiciel") = "Bimestim"
                    oLigne2("Module") = "Bimestim"
                    oLigne2("Ordre") = 2

                Case PRIVILIXApp.Declarations.TypeModule.Liao
                    oLigne2("Module") = "Liao"
                    oLigne2("Logiciel") = "Liao"
                    oLigne2("Ordre") = 3

            End Select

            ' Text returned by the read is shown when present; otherwise the numeric code fills
            ' NbLicence.
            If strTexte <> "" Then
                oLigne2("NbLicence") = strTexte
            Else
                oLigne2("NbLicence") = iCodeErreur
            End If
            m_mesModules.Rows.Add(oLigne2)
        Next

        ' Only the last module's code is tested here; with an empty module list iCodeErreur stays
        ' 0 and the success text is shown.
        If iCodeErreur >= 0 Then
            Me.Memo_InformationsLectureLicence.Text += "Lecture de la clé SMARTKEY NET terminée"
        Else
            Me.Memo_InformationsLectureLicence.Text += "Problème n°" + iCodeErreur.ToString() + " lors de la lecture de la clé SMARTKEY NET." + vbCrLf + strTexte
        End If

    End Sub

End Class
