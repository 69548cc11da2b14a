Imports DevExpress.XtraBars
Imports Microsoft.Win32

''' <summary>
''' C1 (ligne de commande « jeton &lt;n&gt; ») et C2 (lecture de la protection par la fenêtre)
''' </summary>
Public Class LectureTests
    Inherits BaseLicence

    ''' <summary>
    ''' Runs Licence.exe under mono with the given arguments and returns its exit code after waiting
    ''' at most 60 seconds, so each C1 test exercises the command line in a separate process.
    ''' </summary>
    Private Function Lancer(str_Arguments As String) As Integer
        ' The working directory is the program folder, which is where the assertions look for the
        ' token and where the base class deletes *.ejp files between tests.
        Using p = Process.Start(New ProcessStartInfo("mono", "Licence.exe " & str_Arguments) With {.WorkingDirectory = m_str_Dossier, .UseShellExecute = False})
            p.WaitForExit(60000)
            Return p.ExitCode
        End Using
    End Function

    <Fact>
    Public Sub C1_Jeton_CreeUnJetonDEssaiDe30JoursSansFenetre()
        ' "jeton 2" must exit with 0 and leave ValneNia.ejp in the folder, holding the expected
        ' value and 30 remaining days.
        Assert.Equal(0, Lancer("jeton 2"))
        Dim str_Jeton = Path.Combine(m_str_Dossier, "ValneNia.ejp")
        Dim lignes = File.ReadAllLines(str_Jeton)
        Assert.Contains("Valeur=6016", lignes)
        Assert.Contains("NbsJourRestant=30", lignes)
        ' No Master folder may appear under the temp directory after the command.
        Assert.False(Directory.Exists(Path.Combine(Path.GetTempPath, "Master")))

        ' Un jeton déjà présent reste tel quel (mode silencieux : il n'est pas remplacé).
        File.AppendAllText(str_Jeton, "Marque=1" & vbLf)
        ' A second identical run must keep the appended marker line, which shows that the existing
        ' token file is not rewritten.
        Assert.Equal(0, Lancer("jeton 2"))
        Assert.Contains("Marque=1", File.ReadAllLines(str_Jeton))
    End Sub

    <Fact>
    Public Sub C1_MauvaisArguments_NeFontRien()
        ' A missing count and a non-numeric count both still exit with 0, and neither may create
        ' any .ejp file.
        Assert.Equal(0, Lancer("jeton"))
        Assert.Equal(0, Lancer("jeton abc"))
        Assert.Empty(Directory.GetFiles(m_str_Dossier, "*.ejp"))
    End Sub

    <Fact>
    Public Sub C2_Fenetre_MontreLeJetonDEssaiDeLApplicationTrouvee()
        ' An empty Valnenia.exe beside the program is enough for the window to pick that
        ' application, as the button caption then shows.
        Poser("Valnenia.exe")
        Creer_Jeton_Master(ECIApp.Declarations.tApplication.ValneNia, True)

        Using frm = Ouvrir()
            Assert.Equal("Démarrer Valnenia", Champ(Of BarButtonItem)(frm, "Btn_DemarrerApplication").Caption)
            Assert.Equal("Evaluation", Texte(frm, "txt_EtatJeton"))
            ' Only the date part is compared, so the run time of day cannot make the 30-day limit
            ' differ.
            Assert.Equal(Now.AddDays(30).Date, CDate(Texte(frm, "txt_DateLimite")).Date)
            Assert.Equal("123", Texte(frm, "txt_Serie"))
            Assert.Equal("0", Texte(frm, "txt_MiseAJour"))
            Dim modules = Champ(Of DataTable)(frm, "m_mesModules")
            Assert.Equal({"Base", "Facture", "Gestion de temps", "Suivi de chantier", "CRC"}, modules.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Module"))).ToArray)
            Assert.False(Champ(Of Control)(frm, "lbl_ErreurJeton").Visible)

            ' Sans jeton, Rafraîchir montre l'erreur en rouge et dans le mémo.
            File.Delete(Path.Combine(m_str_Dossier, "ValneNia.ejp"))
            ' PerformClick runs the refresh after the token is deleted, and the same modules table
            ' instance is expected to be emptied.
            Champ(Of BarItem)(frm, "btn_Rafraichir").PerformClick()
            Assert.True(Champ(Of Control)(frm, "lbl_ErreurJeton").Visible)
            Assert.StartsWith("Problème n°2 lors de la lecture de la clé logiciel.", Texte(frm, "Memo_InformationsLectureLicence"))
            Assert.Equal(0, modules.Rows.Count)
            ' Pending window messages are processed before the form is disposed.
            Application.DoEvents()
        End Using
        ' The base constructor routes every XtraMessageBox text into m_Messages, so an empty list
        ' means no message box appeared.
        Assert.Empty(m_Messages)
    End Sub

    <Fact>
    Public Sub C2_SansExecutable_MultidocSansJeton_EtPlanning()
        Using frm = Ouvrir()
            ' With no application executable present, the window falls back to Multidoc and
            ' reports an empty token.
            Assert.Equal("Démarrer Multidoc", Champ(Of BarButtonItem)(frm, "Btn_DemarrerApplication").Caption)
            Assert.True(Champ(Of Control)(frm, "lbl_ErreurJeton").Visible)
            Assert.Equal("Vide", Texte(frm, "txt_EtatJeton"))
        End Using

        Poser("PrivilixPlanning.exe")
        Creer_Jeton_Master(ECIApp.Declarations.tApplication.Planning_Ressources, True)
        Using frm = Ouvrir()
            Assert.Equal("Evaluation", Texte(frm, "txt_EtatJeton"))
            Assert.Equal(12, Champ(Of DataTable)(frm, "m_mesModules").Rows.Count)
        End Using
        Assert.Empty(m_Messages)
    End Sub

    <Fact>
    Public Sub C2_CleUnikeyGardee_AucuneCleBranchee()
        ' The protection type is recorded before the window opens, so Load reads it and, with no
        ' key plugged in, shows AUCUNE.
        g_ECIPROT.EnregistrerTypeProtection("Multidoc", ECIProt.Lecture.TypeCleProtection.UnikeyStandalone)
        Using frm = Ouvrir()
            Assert.Equal("AUCUNE", Texte(frm, "txt_Type_Unikey"))
            Assert.Contains("Aucune clé Unikey n'est connectée", Texte(frm, "Memo_InformationsLectureLicence"))
        End Using
        Assert.Empty(m_Messages)
    End Sub
End Class
