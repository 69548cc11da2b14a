Imports System.IO
Imports PRIVILIXProt.Lecture
Imports PRIVILIXApp.Declarations
Imports DevExpress.XtraBars.Ribbon
Imports PRIVILIXControl

Partial Public Class Frm_Main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Lit le Unikey Standard
    ''' </summary>
    Private Sub Lire_Unikey_STD()
        ' The module value from the read drives both the module display and the later success
        ' test: any value above zero counts as a successful read, whatever the key count.
        Dim RetourLecture As RetourLectureClef
        Dim num_modif As Integer
        Dim dateLimite As DateTime

        'Modif 39
        lbl_Renouveller_Location_ClefTime.Visible = False

        ' One read supplies the module value, the deadline, the connected-key count and the key
        ' type; the rest of the method uses only this result and the two locals copied from it.
        RetourLecture = g_ECIPROT.LireCleUNIKEYSTD()
        num_modif = RetourLecture.Valeur
        dateLimite = RetourLecture.DateLimite

        ' When the forced-read flag is set, the module value is passed to Lire_Cle_Physique and
        ' replaced by what it returns, so everything below uses that value.
        If m_bln_ForcerLectureCle = True Then
            num_modif = g_ECIPROT.Lire_Cle_Physique(num_modif)
        End If

        AfficherModuleAutorise(num_modif)

        ' The connected-key count picks the labels. Zero appends the error text and disables
        ' reprogramming. Exactly one shows the type and serial and enables reprogramming. More
        ' than one marks the fields unknown and disables reprogramming. A negative count matches
        ' no case and leaves the fields unchanged.
        Select Case RetourLecture.NbClefConnected
            Case 0
                txt_Type_Unikey.Text = "AUCUNE"
                Memo_InformationsLectureLicence.Text += "Problème n°" & g_ECIPROT.Num_Erreur(TypeCleProtection.UNIKEY_STD) & " lors de la lecture de la clé Unikey." & vbCrLf & "Description du problème : " & g_ECIPROT.Erreur(TypeCleProtection.UNIKEY_STD)
                txt_DateLimite_Time.Text = "ERREUR"
                txt_numserie_Unikey.Text = "ERREUR"
                Group_CodeModif.Visible = False
                BarButtonItemReprogrammer.Enabled = False
            Case 1
                ' Type codes 101, 102 and 103 map to TIME, RESEAU and STD; any other code, e.g. 0,
                ' shows INDEFINI.
                Select Case RetourLecture.TypeClef
                    Case 101
                        txt_Type_Unikey.Text = "TIME"
                    Case 102
                        txt_Type_Unikey.Text = "RESEAU"
                    Case 103
                        txt_Type_Unikey.Text = "STD"
                    Case Else
                        txt_Type_Unikey.Text = "INDEFINI"
                End Select

                Group_CodeModif.Visible = False
                BarButtonItemReprogrammer.Enabled = True

                txt_numserie_Unikey.Text = RetourLecture.NumSerie
            Case Is > 1
                Group_CodeModif.Visible = False
                BarButtonItemReprogrammer.Enabled = False
                txt_numserie_Unikey.Text = "INCONNU"
                txt_Type_Unikey.Text = "PLUSIEURS CLES"
                txt_DateLimite_Time.Text = "INCONNUE"

                'Modif 39
                lbl_Renouveller_Location_ClefTime.Visible = False

                Memo_InformationsLectureLicence.Text += "Lecture de la clé Unikey terminée" & vbCrLf & vbCrLf
        End Select

        ' This test looks only at num_modif, not at the key count. With several keys and a
        ' positive value, the deadline text set to INCONNUE above is replaced here.
        If num_modif > 0 Then
            Memo_InformationsLectureLicence.Text += "Lecture de la clé Unikey terminée" & vbCrLf & vbCrLf

            ' A DateTime of tick zero means no limit and DateTime.MaxValue means a read error. Any
            ' other date is a real deadline, and whether it has passed comes from
            ' RetourLecture.EstDepasse, not from a comparison made here.
            Select Case dateLimite
                Case New DateTime(0)
                    txt_DateLimite_Time.Text = "Illimité"
                    lblDateLimitTime.BackColor = Color.Transparent
                    lbl_ErreurJeton.Visible = False

                Case DateTime.MaxValue
                    lbl_ErreurJeton.Text = "Erreur lors de la lecture de la clef"
                    txt_DateLimite_Time.Text = "ERREUR"
                    lbl_ErreurJeton.Visible = True
                    lblDateLimitTime.BackColor = Color.Red

                Case Else
                    If RetourLecture.EstDepasse Then
                        lbl_ErreurJeton.Text = "Erreur : date limite dépassée"
                        lbl_ErreurJeton.Visible = True
                        txt_DateLimite_Time.Text = dateLimite.ToShortDateString
                        lblDateLimitTime.BackColor = Color.Red

                        'Modif 39
                        lbl_Renouveller_Location_ClefTime.Visible = True
                    Else
                        lbl_ErreurJeton.Visible = False
                        txt_DateLimite_Time.Text = dateLimite.ToShortDateString
                        lblDateLimitTime.BackColor = Color.Orange
                        'Modif 39
                        If dateLimite.AddDays(-15) < Now Then
                            lbl_Renouveller_Location_ClefTime.Visible = True
                        End If
                    End If
            End Select
        Else
            ' A zero or negative module value counts as a failed read: the standard key's error
            ' number and description are appended and the deadline shows ERREUR.
            Memo_InformationsLectureLicence.Text += "Problème n°" & g_ECIPROT.Num_Erreur(TypeCleProtection.UNIKEY_STD) & " lors de la lecture de la clé Unikey." & vbCrLf & "Description du problème : " & g_ECIPROT.Erreur(TypeCleProtection.UNIKEY_STD)
            txt_DateLimite_Time.Text = "ERREUR"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds m_mesModules from the network key. Each known module whose bits are set in the
    ''' value returned by the read gets one row with its display name, product group, sort order and
    ''' the user count from g_ECIPROT.Nb_User.
    ''' </summary>
    Private Sub Lire_Unikey_PRO()
        Dim myRow As DataRow
        Dim num_modif As Integer

        num_modif = g_ECIPROT.LireCleUNIKEYPro(72356570725344, ApplicationEnCours)

        ' The error string for the network key is checked before Resultat_Lecture, so a non-empty
        ' error takes precedence whatever result was recorded.
        If g_ECIPROT.Erreur(TypeCleProtection.UNIKEY_PRO) <> "" Then
            Memo_InformationsLectureLicence.Text += "Problème n°" & g_ECIPROT.Num_Erreur(TypeCleProtection.UNIKEY_PRO) & " lors de la lecture de la clé Unikey." & vbCrLf & "Description du problème : " & g_ECIPROT.Erreur(TypeCleProtection.UNIKEY_PRO)
        Else
            ' Only a non-negative Resultat_Lecture clears and refills the table; on a negative
            ' value the previous rows stay and an error is appended.
            If g_ECIPROT.Resultat_Lecture >= 0 Then
                m_mesModules.Rows.Clear()

                ' The keys of Liste_Nom_Modules are module bit values compared with num_modif
                ' below. A key matching no Case leaves Module, Logiciel and Ordre unset, but the
                ' row is still added if its bits are set.
                For Each kvp As KeyValuePair(Of Integer, String) In g_ECIPROT.Liste_Nom_Modules
                    myRow = m_mesModules.NewRow

                    ' Ordre groups rows by product for sorting, with values 0, 1, 2 and 3 for the
                    ' four groups.
                    Select Case kvp.Key
                        Case TypeModule.DESCRIPTIF
                            myRow("Module") = "Descriptif"
                            myRow("Logiciel") = "Multidoc"
                            myRow("Ordre") = 0
                        Case TypeModule.ESTIMATIF
                            myRow("Module") = "Estimatif"
                            myRow("Logiciel") = "Multidoc"
                            myRow("Ordre") = 0
                        Case TypeModule.QUANTITATIF
                            myRow("Module") = "Quantitatif"
                            myRow("Logiciel") = "Multidoc"
                            myRow("Ordre") = 0
                        Case TypeModule.DIGITAL
                            myRow("Module") = "Digital"
                            myRow("Logiciel") = "Multidoc"
                            myRow("Ordre") = 0
                        Case TypeModule.ANALYSE_OFFRES
                            myRow("Module") = "Analyse des offres"
                            myRow("Logiciel") = "Multidoc"
                            myRow("Ordre") = 0
                        Case TypeModule.BATIC
                            myRow("Module") = "Bati-C"
                            myRow("Logiciel") = "Multidoc"
                            myRow("Ordre") = 0
                        Case TypeModule.PLANNING
                            myRow("Module") = "Planning"
                            myRow("Logiciel") = "Multidoc"
                            myRow("Ordre") = 0
                        Case TypeModule.BASE
                            myRow("Module") = "Base"
                            myRow("Logiciel") = "Valnenia"
                            myRow("Ordre") = 1
                        Case TypeModule.FACTURES
                            myRow("Module") = "Facture"
                            myRow("Logiciel") = "Valnenia"
                            myRow("Ordre") = 1
                        Case TypeModule.GESTION_AFFAIRE
                            myRow("Module") = "Gestion de temps"
                            myRow("Logiciel") = "Valnenia"
                            myRow("Ordre") = 1
                        Case TypeModule.SUIVI_CHANTIER
                            myRow("Module") = "Suivi de chantier"
                            myRow("Logiciel") = "Valnenia"
                            myRow("Ordre") = 1
                        Case TypeModule.CRC
                            myRow("Module") = "CRC"
                            myRow("Logiciel") = "Valnenia"
                            myRow("Ordre") = 1
                        Case TypeModule.Bimestim
                            myRow("Logiciel") = "Bimestim"
                            myRow("Module") = "Bimestim"
                            myRow("Ordre") = 2
                        Case TypeModule.LIAO
                            myRow("Module") = "Liao"
                            myRow("Logiciel") = "Liao"
                            myRow("Ordre") = 3

                    End Select

                    ' (num_modif And key) = key requires every bit of the key to be set. With
                    ' num_modif = 5 (1+4), keys 1 and 4 pass and key 2 fails. Rows that fail are
                    ' built but never added, so they are dropped.
                    If (num_modif And kvp.Key) = kvp.Key Then
                        myRow("NbLicence") = g_ECIPROT.Nb_User

                        m_mesModules.Rows.Add(myRow)
                    End If
                Next

                ' On success the memo text is replaced rather than appended to, so earlier
                ' messages are cleared.
                Memo_InformationsLectureLicence.Text = "Lecture de la clé Unikey terminée"
            Else
                Me.Memo_InformationsLectureLicence.Text += "Problème n°" & g_ECIPROT.Num_Erreur(TypeCleProtection.UNIKEY_PRO) & " lors de la lecture de la clé Unikey PRO." & vbCrLf & "Description du problème : " & g_ECIPROT.Erreur(TypeCleProtection.UNIKEY_PRO)
            End If
        End If

        ' Reached after both the error and the success branch, so the network key is closed once
        ' the read is over.
        g_ECIPROT.FermerUnikeyPro()
    End Sub

    ''' <summary>
    ''' Copies the stored network-key server address and port into the two text boxes;
    ''' Enregistrer_REG_UNIKEY_reseau does the reverse.
    ''' </summary>
    Private Sub Recuperer_REG_UNIKEY_Reseau()
        txt_serveur.Text = g_ECIPROT.REGISTRE_UNIKEY_PRO_IP
        txt_Port.Text = g_ECIPROT.REGISTRE_UNIKEY_PRO_PORT
    End Sub

    ''' <summary>
    ''' Writes the edited server and port text back into g_ECIPROT's properties, the reverse of
    ''' Recuperer_REG_UNIKEY_Reseau.
    ''' </summary>
    Private Sub Enregistrer_REG_UNIKEY_reseau()
        g_ECIPROT.REGISTRE_UNIKEY_PRO_IP = txt_serveur.Text
        g_ECIPROT.REGISTRE_UNIKEY_PRO_PORT = txt_Port.Text
    End Sub

#Region "Wait Form"
    ''' <summary>
    ''' Signature used to run Traitement_ShowWaitForm on the form's thread; myDelegate_ShowWaitForm
    ''' is invoked with caption then description in this order.
    ''' </summary>
    Friend Delegate Sub AffichageWaitForm(ByVal str_caption As String, ByVal str_description As String)

    ''' <summary>
    ''' Supplies the default caption and description; it can be called from any thread because the
    ''' work goes through Traitement_ShowWaitForm.
    ''' </summary>
    Friend Sub ShowWaitForm(Optional ByVal str_Caption As String = "Veuillez patienter...", Optional ByVal str_Description As String = "Chargement")
        Call Traitement_ShowWaitForm(str_Caption, str_Description)
    End Sub

    Friend Sub Traitement_ShowWaitForm(ByVal str_Caption As String, ByVal str_Description As String)
        Try
            ' From another thread the call is re-run on the form's thread through Invoke, which
            ' waits for it to finish. On the form's thread the wait form is opened only if not yet
            ' visible, and later calls just update its texts.
            If Me.InvokeRequired Then
                Me.Invoke(myDelegate_ShowWaitForm, New Object() {str_Caption, str_Description})
            Else
                If Not SplashScreenManager_Wait.IsSplashFormVisible Then
                    SplashScreenManager_Wait.ShowWaitForm()
                End If

                SplashScreenManager_Wait.SetWaitFormCaption(str_Caption)
                SplashScreenManager_Wait.SetWaitFormDescription(str_Description)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closes only when a wait form is visible, so repeated calls do nothing. Unlike showing,
    ''' closing is not marshalled to the form's thread, and any exception is swallowed.
    ''' </summary>
    Friend Sub CloseWaitForm()
        Try
            If SplashScreenManager_Wait.IsSplashFormVisible Then
                SplashScreenManager_Wait.CloseWaitForm()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Writes a temporary HTML page whose form posts the login, update number, serial, deadline and
    ''' module list as soon as it loads, then opens the file through the shell so the associated
    ''' browser submits it.
    ''' </summary>
    Private Sub btn_Renouveller_Location_Click(sender As Object, e As EventArgs) Handles btn_Renouveller_Location_ClefLogicielle.Click
        Dim myFichier As String = Path.Combine(Path.GetTempPath, "licence.html")
        Dim date_limite As String = ""

        Try
            ' A deadline already past is replaced by today's date; otherwise the box text is sent
            ' unchanged. CDate throws on text it cannot parse, and the Catch then shows the
            ' message.
            If CDate(txt_DateLimite.Text) < Now Then
                date_limite = Now.ToShortDateString
            ElseIf (CDate(txt_DateLimite.Text) >= Now) Then
                date_limite = txt_DateLimite.Text
            End If

            ' Each module bit becomes one hidden modules[] field, so a list of 1 and 4 yields two
            ' inputs with values 1 and 4. If Lire_Module_Valide returns Nothing, Select throws and
            ' the error message is shown.
            Dim modules = Lire_Module_Valide()
            Dim modulesString = modules.Select(Function(bb) $"<input type=""hidden"" name=""modules[]"" value=""{bb}"" />")

            ' Overwrites any earlier licence.html in the temp folder; the Using block closes the
            ' file before Process.Start opens it.
            Using writer As StreamWriter = New StreamWriter(myFichier)
                writer.WriteLine("<!doctype html><html lang=""fr""><head><meta charset=""UTF-8""><title>Remplissage première licences</title><script type=""text/javascript"">function submitForm(){var form = document.getElementById(""formulaire"");form.submit();}</script></head>")
                writer.WriteLine($"<body onload=""submitForm()"">")
                writer.WriteLine("<form id=""formulaire"" action=""http://www.editeur-logiciels.example/2015/index.php?option=com_licences&task=firstLicence"" method=""post"">")
                writer.WriteLine("<input type=""hidden"" name=""username"" value=""" & g_ECIPROT.InfosConnexion.str_Login & """ />")
                writer.WriteLine("<input type=""hidden"" name=""password"" value=""" & g_ECIPROT.InfosConnexion.str_Mdp & """ />")
                writer.WriteLine("<input type=""hidden"" name=""num_maj"" value=""" & txt_MiseAJour.Text & """ />")
                writer.WriteLine("<input type=""hidden"" name=""num_serie"" value=""" & txt_Serie.Text & """ />")
                writer.WriteLine("<input type=""hidden"" name=""date_limite"" value=""" & date_limite & """ />")
                writer.WriteLine(String.Join("", modulesString.ToArray))
                writer.WriteLine("</form></body></html>")
            End Using

            Process.Start(myFichier)
        Catch ex As Exception
            MessageErreur(ex.Message, MSG_TITLE, "btn_Renouveller_Location_Click", MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Splits m_int_Module_Valide_Location into set bits from a fixed list: 1 to 4096 except 64,
    ''' plus 16384; 64 and 8192 are never returned. Example: 2178 (2+128+2048) gives [2, 128, 2048].
    ''' 4096 is tested before 2048, so with both set 4096 comes first.
    ''' </summary>
    Private Function Lire_Module_Valide() As List(Of Integer)
        Dim listeRetour As List(Of Integer)
        Try
            listeRetour = New List(Of Integer)

            'descriptif
            If (m_int_Module_Valide_Location And 1) = 1 Then
                listeRetour.Add(1)
            End If

            'estimatif
            If (m_int_Module_Valide_Location And 2) = 2 Then
                listeRetour.Add(2)
            End If

            'quantitatif
            If (m_int_Module_Valide_Location And 4) = 4 Then
                listeRetour.Add(4)
            End If

            'Digital
            If (m_int_Module_Valide_Location And 8) = 8 Then
                listeRetour.Add(8)
            End If

            'Analyse des offres
            If (m_int_Module_Valide_Location And 16) = 16 Then
                listeRetour.Add(16)
            End If

            'batic
            If (m_int_Module_Valide_Location And 32) = 32 Then
                listeRetour.Add(32)
            End If

            'Base
            If (m_int_Module_Valide_Location And 128) = 128 Then
                listeRetour.Add(128)
            End If

            'Gestion de temps
            If (m_int_Module_Valide_Location And 256) = 256 Then
                listeRetour.Add(256)
            End If

            'Suivi de chantier
            If (m_int_Module_Valide_Location And 512) = 512 Then
                listeRetour.Add(512)
            End If

            'Facture
            If (m_int_Module_Valide_Location And 1024) = 1024 Then
                listeRetour.Add(1024)
            End If

            'CRC
            If (m_int_Module_Valide_Location And 4096) = 4096 Then
                listeRetour.Add(4096)
            End If

            'Planning
            If (m_int_Module_Valide_Location And 2048) = 2048 Then
                listeRetour.Add(2048)
            End If

            If (m_int_Module_Valide_Location And 16384) = 16384 Then
                listeRetour.Add(16384)
            End If

        Catch ex As Exception
            ' On an exception the function returns Nothing rather than a partial list.
            listeRetour = Nothing
        End Try

        Return listeRetour
    End Function

    Private Sub txt_serveur_Click(sender As Object, e As EventArgs) Handles txt_serveur.Click

    End Sub

    Private Sub txt_DateLimite_Time_EditValueChanged(sender As Object, e As EventArgs) Handles txt_DateLimite_Time.EditValueChanged

    End Sub

    Private Sub lblDateLimitTime_Click(sender As Object, e As EventArgs) Handles lblDateLimitTime.Click

    End Sub

    Private Sub monRibbonControl_ShowCustomizationMenu(sender As Object, e As RibbonCustomizationMenuEventArgs) Handles monRibbonControl.ShowCustomizationMenu
        ' Turning this off stops the ribbon from opening its customization menu.
        e.ShowCustomizationMenu = False
    End Sub

    ''' <summary>
    ''' On OK the dialog's code is copied into be_CodeModification, and the same validation as the
    ''' validate button runs, with Nothing for sender and arguments. Any exception, including one
    ''' from that validation, is silently dropped.
    ''' </summary>
    Private Sub BarButtonItemReprogrammer_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItemReprogrammer.ItemClick
        Try
            Using myF As Frm_Reprogrammer = New Frm_Reprogrammer(monTypeProtection)
                If myF.ShowDialog(Me) = DialogResult.OK Then
                    be_CodeModification.Text = myF.be_CodeModification.Text
                    ValiderCodeModification_Clic(Nothing, Nothing)
                End If
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
