' Runs the ribbon buttons of the licence window and reads the licence protection that the user
' selects. Most buttons end in LectureProtection. It locks the protection-type picker, shows a
' wait form, and dispatches on the selected key type to one reader. Lire_Cle_Logiciel is the
' reader shown here, and it fills the token fields and module grid through AfficherModuleAutorise.
' Transfer, token restore and refresh all reread the protection afterwards so the form matches the
' key's new state. The shared flag m_bln_LectureProtectionEnCours stops a second read from
' starting while one is in progress.
Imports System.IO
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class Frm_Main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Déclarations"

#Region "Variables"



#End Region

#Region "Contrôles"
#End Region

#End Region

#Region "Evènements"

    Private Sub CleLogiciel_Detruire(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_CleLogiciel_Detruire.ItemClick

        Try

            ' InputBox returns an empty string when the user cancels, so cancelling falls to the
            ' "Opération annulée" branch.
            Dim strReponse As String = InputBox("Mot de passe pour la destruction de votre licence :", "Confirmation", "")


            ' The typed word is upper-cased before comparison, so either accepted word matches in
            ' any letter case. VB's And/Or evaluate both sides, which is harmless here because
            ' strReponse is never Nothing.
            If strReponse <> "" And (strReponse.ToUpper = "CASSE" Or strReponse.ToUpper = "GODISADJ") Then
                DestructionCle()
            Else
                XtraMessageBox.Show("Opération annulée !", "Annulation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "CleLogiciel_Detruire", MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Packs the current application, update number and serial into the structure that
    ''' Frm_Transfert takes. It opens that dialog modally and then rereads the protection so any
    ''' change made during the transfer is shown.
    ''' </summary>
    Private Sub CleLogiciel_Transferer(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_CleLogiciel_Transfert.ItemClick

        Try
            Dim InfosLicence As Frm_Transfert.tInformationsLicence
            InfosLicence.strApplication = m_strApplicationEnCours
            InfosLicence.strNumMaJ = txt_MiseAJour.Text
            InfosLicence.strNumSerie = txt_Serie.Text
            Dim UnTransfert As New Frm_Transfert(InfosLicence)
            UnTransfert.ShowDialog()
            ' Runs only after the modal dialog has closed, whatever the user did in it.
            LectureProtection()
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "CleLogiciel_Transferer", MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub Fermer(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_Fermer.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' The button's Tag holds the full path of the executable to launch. If the file is missing, a
    ''' warning is shown and nothing is registered.
    ''' </summary>
    Private Sub DemarrerApplication(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles Btn_DemarrerApplication.ItemClick
        Try

            If (File.Exists(Btn_DemarrerApplication.Tag)) Then
                ' The network key registration is written before the process starts, so the
                ' launched application can read it at startup.
                Enregistrer_REG_SMARTKEY_Reseau()
                'Demarre l'application
                Call New Process().Start(Btn_DemarrerApplication.Tag)
                ' The licence window closes once the launch call returns without throwing.
                Me.Close()
            Else
                XtraMessageBox.Show("L'application est introuvable et ne peut pas être lancée." & vbCrLf & "Vérifiez que le fichier existe : " & vbCrLf & Btn_DemarrerApplication.Tag, Btn_DemarrerApplication.Caption, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "DemarrerApplication", MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Network key types need their registration written before reading, so it is written first.
    ''' Other types go straight to LectureProtection. Exceptions from the registration calls are not
    ''' caught here.
    ''' </summary>
    Private Sub Rafraichir(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_Rafraichir.ItemClick

        Dim eType As PRIVILIXProt.Lecture.TypeCleProtection = icb_TypeProtection.EditValue
        'Controle si c'est une clef réseau

        Select Case eType
            Case PRIVILIXProt.Lecture.TypeCleProtection.SmartKeyReseau
                Enregistrer_REG_SMARTKEY_Reseau()
            Case PRIVILIXProt.Lecture.TypeCleProtection.UnikeyProReseau
                Enregistrer_REG_UNIKEY_reseau()
        End Select

        'Lecture
        LectureProtection()

    End Sub

    ''' <summary>
    ''' No existence check is made. If the executable is absent, Process.Start throws and the error
    ''' is reported through MessageErreur.
    ''' </summary>
    Private Sub Assistance_Netviewer(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_NetViewser.ItemClick
        Try
            Dim x As New Process
            Dim y As New ProcessStartInfo(System.Windows.Forms.Application.StartupPath & "\nvo2o-p.exe")
            x.StartInfo = y
            x.Start()
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "Assistance_Netviewer", MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to two buttons. If the remote-assistance executable is absent from the startup folder,
    ''' nothing happens and no message is shown.
    ''' </summary>
    Private Sub Assistance_TeamViewer(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_Assistance.ItemClick, btn_TeamViewer.ItemClick

        Try

            Dim strCheminFullName As String = ""

            strCheminFullName = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "TeamViewerQS_fr.exe")

            If File.Exists(strCheminFullName) Then
                'Démarre TeamViewer
                Dim PROC As New Process
                Dim INFOS As New ProcessStartInfo(strCheminFullName)
                PROC.StartInfo = INFOS
                PROC.Start()
            End If

        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "Assistance_TeamViewer", MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Asks where to save the connection file, with the application folder and name NetUniKey as
    ''' defaults. AddExtension appends .ini when the user types no extension. The server and port
    ''' text boxes are passed as typed. Cancelling writes nothing.
    ''' </summary>
    Private Sub CreerFichierIni(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_CleUnikeyPro_CreerIni.ItemClick
        Try
            Dim DialogueSave As New SaveFileDialog
            DialogueSave.InitialDirectory = My.Application.Info.DirectoryPath
            DialogueSave.FileName = "NetUniKey"
            DialogueSave.AddExtension = True
            DialogueSave.Filter = "Fichier de connexion (*.ini)|*.ini"

            If (DialogueSave.ShowDialog = Windows.Forms.DialogResult.OK) Then g_ECIPROT.Creer_Fichier_Unikey_INI(DialogueSave.FileName, txt_serveur.Text, txt_Port.Text)

            DialogueSave = Nothing

        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "CreerFichierIni", MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the compiled help file at a fixed topic id. A missing file is reported as information
    ''' rather than as an error.
    ''' </summary>
    Private Sub Afficher_Aide(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles btn_Aide.ItemClick
        Try
            Dim strCheminFullName As String = System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "MultiDoc.chm")

            If File.Exists(strCheminFullName) Then
                'Démarre l'Aide
                Help.ShowHelp(Me, strCheminFullName, HelpNavigator.TopicId, "308")
            Else
                XtraMessageBox.Show("Le fichier d'Aide est introuvable sur votre ordinateur.", "Opération impossible", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "Afficher_Aide", MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Procédures"
    ' <summary>
    ' Méthode permettant de lire la clé de protection
    ' </summary>
    ' <remarks>Cette procédure est appelée apres avoir changé la clé de protection. Elle devie grisés les controles pour empecher de changer d'avis pendant la lecture</remarks>
    Private Sub LectureProtection()
        ' Re-entrancy guard. A second call while a read is in progress returns at once, before the
        ' Try, so it never clears the flag that the running read owns.
        If m_bln_LectureProtectionEnCours = True Then
            Exit Sub
        Else
            m_bln_LectureProtectionEnCours = True

        End If

        'Grisage des controles
        icb_TypeProtection.Properties.ReadOnly = True
        ' Hidden before every read. Lire_Cle_Logiciel shows it again only for a rental token close
        ' to its limit date.
        btn_Renouveller_Location_ClefLogicielle.Visible = False

        Try

            ShowWaitForm("Veuillez patienter...", "Lecture de la protection en cours ...")

            ' Keeps the caption of the last protection type that was read.
            If icb_TypeProtection.Text <> m_str_DerniereTypeDeProtection Then
                m_str_DerniereTypeDeProtection = icb_TypeProtection.Text
            End If

            ' The memo and error label are reset here because the readers append to the memo
            ' rather than replace it.
            Memo_InformationsLectureLicence.Text = ""
            lbl_ErreurJeton.Visible = False

            ' EditValue holds the enum value of the chosen key type. A value matched by no Case
            ' reads nothing, but its type is still saved below.
            Select Case CType(icb_TypeProtection.EditValue, PRIVILIXProt.Lecture.TypeCleProtection)

                Case PRIVILIXProt.Lecture.TypeCleProtection.CleLogiciel
                    ' Lecture de la clé logicielle
                    '--------------------------
                    Lire_Cle_Logiciel()

                Case PRIVILIXProt.Lecture.TypeCleProtection.SmartKeyPR
                    ' Lecture de la clé Smartkey par Powerrock
                    '--------------------------
                    Lire_Smartkey_PR()

                Case PRIVILIXProt.Lecture.TypeCleProtection.Rainbow
                    ' Lecture de la clé Rainbow
                    '--------------------------
                    Lire_Rainbow()

                ' For network keys, the stored registration is copied back before the key itself
                ' is read.
                Case PRIVILIXProt.Lecture.TypeCleProtection.SmartKeyReseau
                    'Recopie la clef
                    '--------------------------
                    Recuperer_REG_SMARTKEY_Reseau()
                    ' Lecture de la clé SmartKey par IIt
                    '--------------------------
                    Lire_Smartkey_NET()

                ' Both standalone variants share one reader.
                Case PRIVILIXProt.Lecture.TypeCleProtection.UnikeyStandalone, PRIVILIXProt.Lecture.TypeCleProtection.UnikeyLockeyStandalone
                    ' Lecture de la clé UniKey standalone
                    '--------------------------
                    Lire_Unikey_STD()

                Case PRIVILIXProt.Lecture.TypeCleProtection.UnikeyProReseau
                    'Recopie la clef
                    '--------------------------
                    Recuperer_REG_UNIKEY_Reseau()

                    'Lecture de la clef reseau
                    '--------------------------
                    Lire_Unikey_PRO()

            End Select

            'Enregistre le type de protection uniquement en cas de succés
            g_ECIPROT.EnregistrerTypeProtection(m_strApplicationEnCours, CType(icb_TypeProtection.EditValue, PRIVILIXProt.Lecture.TypeCleProtection))

        Catch ex As Exception
            ' An exception from a reader lands here and skips EnregistrerTypeProtection.
            ' Lire_Cle_Logiciel catches its own exceptions, so for the software key the type is
            ' always saved.
            MessageErreur(ex.Message, MSG_TITLE, "LectureProtection", MessageBoxIcon.Error)
        Finally
            Try
                ' The wait form is closed first. Toggling TopMost then brings this form back to
                ' the front without leaving it pinned above other windows.
                CloseWaitForm()
                Me.TopMost = True
                Me.TopMost = False
                ' Clearing the flag lets the next LectureProtection call proceed.
                m_bln_LectureProtectionEnCours = False
                'Dégrisage des controles
                icb_TypeProtection.Properties.ReadOnly = False
            Catch ex As Exception
            End Try
        End Try

    End Sub


    ' <summary>
    ' Dernatting des modules autorisés sur le poste
    ' </summary>
    Public Sub AfficherModuleAutorise(ByVal int_Module_Lu As Integer)

        Try

            ' The table is emptied first so repeated reads do not pile up rows from earlier reads.
            m_mesModules.Rows.Clear()

            ' A negative value is treated as 0, which matches no flag and leaves the grid empty;
            ' for example, -5 shows no module.
            If int_Module_Lu < 0 Then int_Module_Lu = 0

            ' Each flag is tested on its own with a bitwise And, and a nonzero result counts as
            ' True. For example, a value holding the MDDescriptif and OGBase bits adds exactly two
            ' rows. The last column groups the rows by product: 0 for Multidoc, 1 for Valnenia, 2
            ' for Bimestim.
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.MDDescriptif Then m_mesModules.Rows.Add(New Object() {"Multidoc", "Descriptif", "1", 0})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.MDEstimatif Then m_mesModules.Rows.Add(New Object() {"Multidoc", "Estimatif", "1", 0})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.MDQuantitatif Then m_mesModules.Rows.Add(New Object() {"Multidoc", "Quantitatif", "1", 0})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.MDDigital Then m_mesModules.Rows.Add(New Object() {"Multidoc", "Digital", "1", 0})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.MDAnalyse Then m_mesModules.Rows.Add(New Object() {"Multidoc", "Analyse des offres", "1", 0})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.MDBatiC Then m_mesModules.Rows.Add(New Object() {"Multidoc", "Bati-C", "1", 0})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.MDPlanning Then m_mesModules.Rows.Add(New Object() {"Multidoc", "Planning", "1", 0})

            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.OGBase Then m_mesModules.Rows.Add(New Object() {"Valnenia", "Base", "1", 1})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.OGFacturation Then m_mesModules.Rows.Add(New Object() {"Valnenia", "Facture", "1", 1})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.OGPresence Then m_mesModules.Rows.Add(New Object() {"Valnenia", "Gestion de temps", "1", 1})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.OGSuiviChantier Then m_mesModules.Rows.Add(New Object() {"Valnenia", "Suivi de chantier", "1", 1})
            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.OGCRC Then m_mesModules.Rows.Add(New Object() {"Valnenia", "CRC", "1", 1})

            If int_Module_Lu And PRIVILIXApp.Declarations.ModuleEnum.Bimestim Then m_mesModules.Rows.Add(New Object() {"Bimestim", "Bimestim", "1", 2})

        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "AfficherModuleAutorise", MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Méthode permettant de restaurer un jeton
    ''' </summary>
    Private Sub RestaurationJeton(Optional blnSilence As Boolean = False)

        ' Maps the current application name, compared in lower case, to the token's application
        ' enum. The token is recreated and the protection reread.
        Dim eApplication As PRIVILIXApp.Declarations.tApplication = PRIVILIXApp.Declarations.tApplication.MultiDoc

        ' "quantiplan" maps to its own enum here, whereas Lire_Cle_Logiciel reads the MultiDoc
        ' token for it.
        Select Case m_strApplicationEnCours.ToLower
            Case "multidoc"
                eApplication = PRIVILIXApp.Declarations.tApplication.MultiDoc
            Case "valnenia"
                eApplication = PRIVILIXApp.Declarations.tApplication.ValneniaOT
            Case "quantiplan"
                eApplication = PRIVILIXApp.Declarations.tApplication.QuantiPlan
            Case "planning"
                eApplication = PRIVILIXApp.Declarations.tApplication.Planning
            Case Else
                ' For an unknown application name, no token is created and nothing is reread.
                Exit Sub
        End Select

        'Restauration du jeton
        Creer_Jeton_Master(eApplication, blnSilence)

        LectureProtection()

    End Sub

#Region "Lecture de la clé logicielle"
    ''' <summary>
    ''' Procédure de lecture de la clé logicielle
    ''' </summary>
    Private Sub Lire_Cle_Logiciel()

        ' Reads the software token for the current application and fills the state, date, serial
        ' and module fields from it. The empty outer Catch swallows any failure, so the caller
        ' carries on as if the read succeeded.
        Try

            'Paramétrage du module d'extension
            '--------------------------
            m_o_Jeton = New PRIVILIXProt.Lecture.sParametresECIProt

            'Petit bidoulage pour prendre en charge quantiplan
            If m_strApplicationEnCours = "Quantiplan" Then
                ' That comparison is case-sensitive, so only the exact name "Quantiplan" is
                ' redirected to the MultiDoc product code.
                m_o_Jeton.CodeProduit = "MultiDoc"
            Else
                m_o_Jeton.CodeProduit = m_strApplicationEnCours
            End If


            'Recherche du Jeton & vérification - Lecture forcée des ports
            '--------------------------
            m_o_Jeton.PathDossierAppli = My.Application.Info.DirectoryPath
            ' The call returns the filled parameters, which replace the request object. The True
            ' argument asks for a forced read.
            m_o_Jeton = g_ECIPROT.LireCleLogiciel(m_o_Jeton, True)


            If m_strApplicationEnCours = "Quantiplan" Then
                ' Quantiplan always points to the MultiDoc token file, whatever path the read
                ' returned.
                m_o_Jeton.Path = Path.Combine(m_o_Jeton.PathDossierAppli, "MultiDoc.ejp")
            Else
                ' Le jeton trouvé garde son nom (MultiDoc.ejp, ValneNia.ejp) : la casse compte hors de Windows.
                m_o_Jeton.Path = If(m_o_Jeton.Path, Path.Combine(m_o_Jeton.PathDossierAppli, m_strApplicationEnCours & ".ejp"))
            End If

            txt_MiseAJour.Text = m_o_Jeton.NumMAJ
            txt_Serie.Text = m_o_Jeton.NumSerie
            be_CodeModification.Text = m_o_Jeton.CodeModification
            ' Destroy starts disabled and is re-enabled only for an active token. Restore starts
            ' enabled for every state.
            btn_CleLogiciel_Detruire.Enabled = False
            btn_CleLogiciel_Restaurer.Enabled = True

            'Initialise la date limite
            lbl_DateLimite.Text = "Date limite d'utilisation"

            'Teste l'état de la licence
            Select Case m_o_Jeton.EtatJeton
                Case PRIVILIXControl.Protection.TypeEtatJeton.Actif

                    txt_EtatJeton.Text = "Actif"
                    lbl_DateLimite.BackColor = Color.Transparent
                    txt_DateLimite.Text = "Illimité"
                    txt_DateLimite.ToolTip = "Votre licence est activée et en mode illimité !"
                    btn_CleLogiciel_Detruire.Enabled = True

                Case PRIVILIXControl.Protection.TypeEtatJeton.Bloque

                    txt_EtatJeton.Text = "Bloqué"
                    lbl_DateLimite.BackColor = Color.Transparent
                    txt_DateLimite.Text = "-"
                    txt_DateLimite.ToolTip = "Le jeton est bloqué"
                    btn_CleLogiciel_Restaurer.Enabled = True

                Case PRIVILIXControl.Protection.TypeEtatJeton.Inactif

                    lbl_DateLimite.BackColor = Color.Transparent
                    txt_EtatJeton.Text = "Inactif"
                    txt_DateLimite.Text = "-"
                    txt_DateLimite.ToolTip = "Le jeton est inactif"

                Case PRIVILIXControl.Protection.TypeEtatJeton.Vide
                    lbl_DateLimite.BackColor = Color.Transparent
                    txt_EtatJeton.Text = "Vide"
                    txt_DateLimite.Text = "-"
                    txt_DateLimite.ToolTip = "Le jeton est vide ou introuvable"



                Case PRIVILIXControl.Protection.TypeEtatJeton.Evaluation
                    txt_EtatJeton.Text = "Evaluation"
                    txt_DateLimite.Text = m_o_Jeton.DateLimite
                    lbl_DateLimite.BackColor = Color.Orange
                    txt_DateLimite.ToolTip = "Vous êtes en mode évaluation jusqu'au " & m_o_Jeton.DateLimite.ToLongDateString

                Case PRIVILIXControl.Protection.TypeEtatJeton.Location

                    txt_EtatJeton.Text = "Location"
                    lbl_DateLimite.Text = "Date limite"
                    lbl_DateLimite.BackColor = Color.Orange
                    txt_DateLimite.Text = m_o_Jeton.DateLimite
                    ' The day count is DateDiff plus one, so the limit day itself counts. A
                    ' DateDiff of 3 displays "Il vous reste 4 jour(s)". This tooltip goes on the
                    ' label, not on the date box.
                    lbl_DateLimite.ToolTip = "Il vous reste " & DateDiff("d", Now, m_o_Jeton.DateLimite) + 1 & " jour(s)"

                    ' The renew button appears once fewer than seven days remain, or after expiry.
                    ' For example, a limit five days away gives limit minus 7 equal to two days
                    ' ago, which is earlier than Now.
                    If m_o_Jeton.DateLimite.AddDays(-7) < Now Then
                        btn_Renouveller_Location_ClefLogicielle.Visible = True
                    End If

                    ' Only the rental state records the modules present in the token.
                    m_int_Module_Valide_Location = m_o_Jeton.Modules_Presents

                Case Else
                    ' An unexpected state is shown by its raw enum value.
                    txt_EtatJeton.Text = m_o_Jeton.EtatJeton
                    txt_DateLimite.Text = "Inconnue"
                    txt_DateLimite.ToolTip = "Le jeton est dans un état inconnu !"

            End Select


            'Lecture de la clé logicielle physique
            '--------------------------
            Dim dblCleLogicielle As Double = m_o_Jeton.Valeur
            ' By default the modules come from the token's value. When a forced key read is set,
            ' that value is replaced by a fresh physical read.
            If m_bln_ForcerLectureCle = True Then dblCleLogicielle = g_ECIPROT.Lire_Cle_Physique(m_o_Jeton.Valeur, 7)

            ' Determination des modules autorisés
            ' ----------------------
            AfficherModuleAutorise(CInt(dblCleLogicielle))

            Try
                ' A non-zero error number makes the label visible and appends the error number and
                ' description to the memo, which LectureProtection emptied beforehand. Otherwise a
                ' completion line is appended.
                If m_o_Jeton.ErreurNum <> 0.0 Then
                    lbl_ErreurJeton.Text = "Erreur lors de la lecture de la clef"
                    lbl_ErreurJeton.Visible = True
                    Memo_InformationsLectureLicence.Text = Memo_InformationsLectureLicence.Text & "Problème n°" & m_o_Jeton.ErreurNum & " lors de la lecture de la clé logiciel." & vbCrLf & "Description du problème : " & m_o_Jeton.ErreurDescription
                Else
                    lbl_ErreurJeton.Visible = False
                    Memo_InformationsLectureLicence.Text = Memo_InformationsLectureLicence.Text & "Lecture de la clé logicielle terminée"
                End If

            Catch ex As Exception

            End Try


        Catch ex As Exception

        End Try
    End Sub
#End Region

#End Region

End Class
