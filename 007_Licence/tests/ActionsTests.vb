Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports Microsoft.Win32

''' <summary>
''' C3 à C11 : les actions de la fenêtre Licence et de ses fenêtres filles
''' </summary>
Public Class ActionsTests
    Inherits BaseLicence

    ''' <summary>
    ''' Per-user registry key where a submitted code ends up. The value name is the application plus
    ''' "_MAJ" plus the update number, so "Multidoc_MAJ0" for update 0.
    ''' </summary>
    Private Const CLE_CODES As String = "Software\Licence\CodeActivation"

    ''' <summary>
    ''' Creates a Multidoc master token, then opens the main form, so that the tests start with a
    ''' token present.
    ''' </summary>
    Private Function OuvrirAvecJeton() As Frm_Main
        Creer_Jeton_Master(ECIApp.Declarations.tApplication.Multidoc, True)
        Return Ouvrir()
    End Function

    ''' <summary>
    ''' Finds a ribbon item by field name and clicks it the way a user would, which raises its click
    ''' handler.
    ''' </summary>
    Private Shared Sub Cliquer(frm As Object, str_Element As String)
        Champ(Of BarItem)(frm, str_Element).PerformClick()
    End Sub

    ''' <summary>
    ''' Appends "Marque=1" to the token file. If a later read no longer contains that line, the file
    ''' was rewritten. Returns the path for that check.
    ''' </summary>
    Private Function Marquer() As String
        Dim str_Jeton = Path.Combine(m_str_Dossier, "MultiDoc.ejp")
        File.AppendAllText(str_Jeton, "Marque=1" & vbLf)
        Return str_Jeton
    End Function

    <Fact>
    Public Sub C3_ChangerDeType_BasculeLAffichageEtLeGarde()
        Using frm = OuvrirAvecJeton()
            ' Value 4 selects the Unikey type. With no key plugged in, the key type reads
            ' "AUCUNE".
            Champ(Of ImageComboBoxEdit)(frm, "icb_TypeProtection").EditValue = 4
            Assert.Equal("TabPage_CleTimeSTD", Champ(Of DevExpress.XtraTab.XtraTabControl)(frm, "TabControl_Informations").SelectedTabPage.Name)
            Assert.True(Champ(Of Ribbon.RibbonPageGroup)(frm, "RibbonPageGroupActions").Visible)
            Assert.False(Champ(Of Control)(frm, "Group_CodeModif").Visible)
            Assert.Equal("AUCUNE", Texte(frm, "txt_Type_Unikey"))
        End Using
        ' Checked after the form is disposed: the choice has been saved in the global protection
        ' settings for Multidoc.
        Assert.Equal(4, g_ECIPROT.TypeProtection("Multidoc"))
    End Sub

    <Fact>
    Public Sub C4_Restaurer_DeuxConfirmations()
        Using frm = OuvrirAvecJeton()
            ' Marks the token so the test can tell whether a restore rewrote it.
            Dim str_Jeton = Marquer()
            Cliquer(frm, "btn_CleLogiciel_Restaurer")                   ' Non (par défaut) à la première question
            m_Reponses.Enqueue(DialogResult.Yes)
            Cliquer(frm, "btn_CleLogiciel_Restaurer")                   ' Oui puis Non
            ' One question from the first click plus two from the second gives 3. Because the last
            ' answer was No, the token is untouched.
            Assert.Contains("Marque=1", File.ReadAllLines(str_Jeton))
            Assert.Equal(3, m_Messages.Count)

            ' Two Yes answers get through both confirmations. The token is regenerated, so the
            ' mark is gone, and its state falls back to Evaluation.
            m_Reponses.Enqueue(DialogResult.Yes) : m_Reponses.Enqueue(DialogResult.Yes)
            Cliquer(frm, "btn_CleLogiciel_Restaurer")
            Assert.DoesNotContain("Marque=1", File.ReadAllLines(str_Jeton))
            Assert.Equal("Jeton de protection re-généré avec succès !", m_Messages.Last)
            Assert.Equal("Evaluation", Texte(frm, "txt_EtatJeton"))
        End Using
    End Sub

    <Fact>
    Public Sub C5_Detruire_MotDePasse()
        ' Active token that never expires.
        Jeton("MultiDoc", ECIControl.Protection.TypeEtatJeton.Actif, Date.MaxValue)
        Using frm = Ouvrir()
            ' The destroy click opens a dialog titled Confirmation, and the hook fills its first
            ' TextBox and presses its accept button. "faux" is rejected at the password step.
            ' "casse" gets past that step, since the second message comes from the blocking
            ' attempt itself.
            For Each str_MotDePasse In {"faux", "casse"}
                Pendant(Function(f) f.Text = "Confirmation", Sub(f)
                                                                 f.Controls.OfType(Of TextBox).First.Text = str_MotDePasse
                                                                 CType(f.AcceptButton, Button).PerformClick()
                                                             End Sub)
                Cliquer(frm, "btn_CleLogiciel_Detruire")
            Next
            Assert.Equal("Opération annulée !", m_Messages(0))
            ' Le code de destruction est refusé par la bibliothèque : le refus est montré, le jeton reste.
            Assert.StartsWith("Erreur n°1 lors de la tentative de blocage", m_Messages(1))
            Assert.Equal("Actif", Texte(frm, "txt_EtatJeton"))
        End Using
    End Sub

    <Fact>
    Public Sub C6_CodeDeModification_VerifieEtSoumis()
        Using frm = OuvrirAvecJeton()
            Dim be = Champ(Of ButtonEdit)(frm, "be_CodeModification")
            Dim btn = Champ(Of SimpleButton)(frm, "Btn_Valider_Code")
            ' Setting text and then clearing it forces a change, so the check also runs for the
            ' empty value.
            be.Text = "X" : be.Text = ""
            ' The pink foreground (230, 132, 151) marks an invalid code. Both an empty code and
            ' one starting with "@" get it, and the button stays disabled.
            Assert.Equal(Drawing.Color.FromArgb(230, 132, 151).ToArgb, be.ForeColor.ToArgb)
            Assert.False(btn.Enabled)
            be.Text = "@ABCD1234"
            Assert.Equal(Drawing.Color.FromArgb(230, 132, 151).ToArgb, be.ForeColor.ToArgb)
            Assert.False(btn.Enabled)

            ' Clicking an editor button submits the code anyway. The stored value loses the
            ' leading "@" ("@ABCD1234" becomes "ABCD1234"), and the submission ends with error 30
            ' as the only message.
            be.PerformClick(New DevExpress.XtraEditors.Controls.EditorButton())
            Assert.Equal("ABCD1234", Registry.CurrentUser.OpenSubKey(CLE_CODES).GetValue("Multidoc_MAJ0"))
            Assert.StartsWith("Erreur n°30", m_Messages.Single)
        End Using
    End Sub

    <Fact>
    Public Sub C7_Transfert_AssistantJusquauRefus()
        ' Standard token that never expires.
        Jeton("MultiDoc", ECIControl.Protection.TypeEtatJeton.Standard, Date.MaxValue)
        Using frm = Ouvrir()
            Dim str_Fin As String = Nothing
            ' The wizard is modal, so its steps are scripted in a hook that runs when
            ' Frm_Transfert appears. The hook checks the licence data passed in, picks the second
            ' verification answer, and enters update 3 and serial AB12CD. It then captures the
            ' end-page text before the last Next.
            Pendant(Function(f) TypeOf f Is Frm_Transfert, Sub(f)
                                                               Dim infos = Champ(Of Frm_Transfert.tInformationsLicence)(f, "infosLicence")
                                                               Assert.Equal({"Multidoc", "123", "0"}, {infos.strApplication, infos.strNumSerie, infos.strNumMaJ})
                                                               Dim suivant = CType(f.Controls.Find("btn_Suivant", True)(0), Button)
                                                               suivant.PerformClick()
                                                               Champ(Of RadioGroup)(f, "rg_Verification").SelectedIndex = 1
                                                               suivant.PerformClick()
                                                               Champ(Of TextEdit)(f, "txt_MaJ").Text = "3"
                                                               Champ(Of TextEdit)(f, "txt_NumSerie").Text = "AB12CD"
                                                               suivant.PerformClick()
                                                               str_Fin = Texte(f, "lbl_Fin")
                                                               suivant.PerformClick()
                                                           End Sub)
            Cliquer(frm, "btn_CleLogiciel_Transfert")
            ' The end page says no code could be generated.
            Assert.Contains("Impossible de générer le code", str_Fin)
            Assert.Equal("Lecture de la clé logicielle terminée", Texte(frm, "Memo_InformationsLectureLicence"))
        End Using
    End Sub

    <Fact>
    Public Sub C7_Transfert_ReglesDesPages()
        ' Built directly with fixed licence data so each page rule can be tested without the main
        ' form. It is shown non-modally so the test keeps control while it drives the pages.
        Using f As New Frm_Transfert(New Frm_Transfert.tInformationsLicence With {.strApplication = "Multidoc", .strNumMaJ = "0", .strNumSerie = "123"})
            f.Show()
            Dim w = Champ(Of WizardControl)(f, "MonWizardControl")
            Dim suivant = CType(f.Controls.Find("btn_Suivant", True)(0), Button)
            suivant.PerformClick()
            Dim rg = Champ(Of RadioGroup)(f, "rg_Verification")
            ' Next stays disabled until index 1 is chosen; neither no answer nor index 0 enables
            ' it.
            Assert.False(suivant.Enabled)                               ' sans réponse
            rg.SelectedIndex = 0
            Assert.False(suivant.Enabled)                               ' « Non »
            rg.SelectedIndex = 1
            suivant.PerformClick()
            Assert.Equal("Page_InfosPCible", w.SelectedPage.Name)
            Assert.False(suivant.Enabled)

            Dim maj = Champ(Of TextEdit)(f, "txt_MaJ"), serie = Champ(Of TextEdit)(f, "txt_NumSerie")
            ' Calls the protected Control.OnKeyPress by reflection so the update field's key
            ' filter runs. Handled = True means the key was refused: letters are refused and
            ' digits pass.
            Dim touche = Function(c As Char)
                             Dim e As New KeyPressEventArgs(c)
                             GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(maj, {e})
                             Return e.Handled
                         End Function
            Assert.True(touche("a"c))
            Assert.False(touche("7"c))
            Assert.Equal(CharacterCasing.Upper, serie.CharacterCasing)
            serie.Text = "AB12CD"
            ' Next needs both fields. An empty update number keeps it disabled even when the
            ' serial is filled in.
            maj.Text = ""
            Assert.False(suivant.Enabled)
            maj.Text = "3"
            Assert.True(suivant.Enabled)

            m_Reponses.Enqueue(DialogResult.Cancel)                     ' la confirmation refusée garde la page
            suivant.PerformClick()
            Assert.Equal("Page_InfosPCible", w.SelectedPage.Name)
        End Using
    End Sub

    <Fact>
    Public Sub C8_FichierIni_EcritServeurEtPort()
        ' Expected location of the INI file. It is deleted at the end so that later tests start
        ' without it.
        Dim str_Ini = Path.Combine(m_str_Dossier, "NetUniKey.ini")
        Using frm = OuvrirAvecJeton()
            ' Value 5 selects the Unikey Pro type, whose action group holds the button that writes
            ' the INI file.
            Champ(Of ImageComboBoxEdit)(frm, "icb_TypeProtection").EditValue = 5
            Assert.True(Champ(Of Ribbon.RibbonPageGroup)(frm, "Group_CleUnikeyPro_Actions").Visible)
            Champ(Of TextEdit)(frm, "txt_serveur").Text = "127.0.0.1"
            Champ(Of TextEdit)(frm, "txt_Port").Text = "6001"
            ' The hook answers the "Save As" dialog by clicking its Save button. The assertions
            ' below show the file lands in the test folder.
            Pendant(Function(f) f.Text = "Save As", Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick())
            Cliquer(frm, "btn_CleUnikeyPro_CreerIni")
        End Using
        ' A section header, then the server and port exactly as they were typed.
        Assert.Equal({"[NetUniKey]", "Serveur=127.0.0.1", "Port=6001"}, File.ReadAllLines(str_Ini))
        File.Delete(str_Ini)
    End Sub

    <Fact>
    Public Sub C9_Reprogrammer_CopieEtValideLeCode()
        Using frm = OuvrirAvecJeton()
            ' The hook types a code with a leading "@" and accepts the dialog. As in C6, the main
            ' form stores the code without the "@" under Multidoc_MAJ0 and then reports error 30.
            Pendant(Function(f) TypeOf f Is Frm_Reprogrammer, Sub(f)
                                                                  CType(f, Frm_Reprogrammer).be_CodeModification.Text = "@CODE42"
                                                                  CType(f.AcceptButton, Button).PerformClick()
                                                              End Sub)
            Cliquer(frm, "BarButtonItemReprogrammer")
            Assert.Equal("CODE42", Registry.CurrentUser.OpenSubKey(CLE_CODES).GetValue("Multidoc_MAJ0"))
            Assert.StartsWith("Erreur n°30", m_Messages.Single)
            Champ(Of ImageComboBoxEdit)(frm, "icb_TypeProtection").EditValue = 4
            Assert.False(Champ(Of BarItem)(frm, "BarButtonItemReprogrammer").Enabled)   ' clé Unikey : aucune branchée
        End Using
    End Sub

    <Fact>
    Public Sub C10_MaintenanceCachee_MotsDePasse()
        ' Seeds value M666 under the CDC3 key so the effect of each password can be observed.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\CDC3").SetValue("M666", "1")
        Using frm = OuvrirAvecJeton()
            ' Each pass double-clicks the date item and answers the password dialog. The wrong
            ' password changes nothing. The second password deletes only the M666 value. The third
            ' removes the whole key and regenerates the token. Each of the two accepted passwords
            ' adds one "Modification prise en compte".
            For Each str_MotDePasse In {"faux", "<mot_de_passe_m666>", "<mot_de_passe_cdc3>"}
                Pendant(Function(f) TypeOf f Is Frm_Password, Sub(f)
                                                                  Champ(Of TextEdit)(f, "txt_MdP").Text = str_MotDePasse
                                                                  Champ(Of SimpleButton)(f, "btn_Valider").PerformClick()
                                                              End Sub)
                ' The mark is added just before the third pass, so its disappearance shows the
                ' token was rewritten by that password.
                If str_MotDePasse = "<mot_de_passe_cdc3>" Then Marquer()
                Champ(Of BarItem)(frm, "Text_DateDuJour").PerformDoubleClick()
                If str_MotDePasse = "faux" Then Assert.Equal("1", Registry.CurrentUser.OpenSubKey("Software\Microsoft\CDC3").GetValue("M666"))
                If str_MotDePasse = "<mot_de_passe_m666>" Then Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\CDC3").GetValue("M666"))
            Next
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\CDC3"))
            Assert.DoesNotContain("Marque=1", File.ReadAllLines(Path.Combine(m_str_Dossier, "MultiDoc.ejp")))
            Assert.Equal({"Modification prise en compte", "Modification prise en compte"}, m_Messages)
        End Using
    End Sub

    <Fact>
    Public Sub C11_Demarrer_Aide_Fermer()
        Using frm = OuvrirAvecJeton()
            ' The test folder has no executable yet, so starting the application fails with a
            ' message, and the help button fails too.
            Cliquer(frm, "Btn_DemarrerApplication")
            Assert.StartsWith("L'application est introuvable", m_Messages(0))
            Cliquer(frm, "btn_Aide")
            Assert.Equal("Le fichier d'Aide est introuvable sur votre ordinateur.", m_Messages(1))
            Cliquer(frm, "btn_Assistance")                              ' sans TeamViewer : rien
            Cliquer(frm, "btn_Fermer")
            Assert.True(frm.IsDisposed)
        End Using
        ' Un exécutable qui se termine aussitôt tient lieu de l'application.
        File.WriteAllText(Path.Combine(m_str_Dossier, "Valnenia.exe"), "#!/bin/sh" & vbLf)
        ' Makes the script executable so the start button can launch it on a Unix-like host.
        Process.Start("chmod", "+x " & Path.Combine(m_str_Dossier, "Valnenia.exe")).WaitForExit()
        Using frm = Ouvrir()
            Cliquer(frm, "Btn_DemarrerApplication")                     ' l'exécutable est lancé, la fenêtre se ferme
            Assert.True(frm.IsDisposed)
        End Using
        ' Only the two messages from the first form are recorded; the successful start adds none.
        Assert.Equal(2, m_Messages.Count)
    End Sub

    <Fact>
    Public Sub C11_RenouvelerSaLocation_EcritLaPage()
        ' Rental token that expires in three days, for which the renew button is shown.
        Jeton("MultiDoc", ECIControl.Protection.TypeEtatJeton.Location, Now.AddDays(3))
        Using frm = Ouvrir()
            Dim btn = Champ(Of SimpleButton)(frm, "btn_Renouveller_Location_ClefLogicielle")
            Assert.True(btn.Visible)
            btn.PerformClick()
            ' Clicking renew writes an HTML page to the temp folder. Its hidden fields carry
            ' serial 123 and the module value 2048.
            Dim str_Page = File.ReadAllText(Path.Combine(Path.GetTempPath, "licence.html"))
            Assert.Contains("name=""num_serie"" value=""123""", str_Page)
            Assert.Contains("name=""modules[]"" value=""2048""", str_Page)
        End Using
    End Sub
End Class
