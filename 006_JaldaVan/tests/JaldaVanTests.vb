Imports System.Reflection
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports JaldaVan

''' <summary>
''' Tests de PanelAide (J1) et HistoriqueVersions (J2). Les fichiers d'historique sont lus dans le
''' dossier du programme (Application.StartupPath) : chaque test y écrit le sien et l'efface.
''' </summary>
Public Class JaldaVanTests
    Implements IDisposable

    ''' <summary>
    ''' Four lines over three versions. Version 1.1 has two lines, and the one with Afficher 0 stays
    ''' hidden, so each version shows exactly one row.
    ''' </summary>
    Private Const CONST_HISTO As String = "<Historique>" &
        "<Ligne><Id>1</Id><Afficher>-1</Afficher><Version>1.0</Version><Type>Ajout</Type><Libelle>L1</Libelle><Date>01/01/2026</Date><Categorie>A</Categorie></Ligne>" &
        "<Ligne><Id>2</Id><Afficher>-1</Afficher><Version>1.1</Version><Type>Correctif</Type><Libelle>L2</Libelle><Date>02/02/2026</Date><Categorie>B</Categorie></Ligne>" &
        "<Ligne><Id>3</Id><Afficher>0</Afficher><Version>1.1</Version><Type>Ajout</Type><Libelle>L3</Libelle><Date>02/02/2026</Date><Categorie>C</Categorie></Ligne>" &
        "<Ligne><Id>4</Id><Afficher>-1</Afficher><Version>1.2</Version><Type>Ajout</Type><Libelle>L4</Libelle><Date>03/03/2026</Date><Categorie>D</Categorie></Ligne>" &
        "</Historique>"

    ''' <summary>
    ''' One host form per test instance; xUnit builds a new instance for each test and calls Dispose
    ''' after it.
    ''' </summary>
    Private ReadOnly m_frm As New Form
    ''' <summary>
    ''' Paths written by EcrireFichier, deleted in Dispose.
    ''' </summary>
    Private ReadOnly m_lstFichiers As New List(Of String)

    Public Sub Dispose() Implements IDisposable.Dispose
        m_frm.Dispose()
        For Each strFichier In m_lstFichiers
            ' File.Delete does not throw for a missing file, so a file already removed or never
            ' created does not break cleanup.
            File.Delete(strFichier)
        Next
    End Sub

#Region "Outils"
    ''' <summary>
    ''' Written in the program folder because both controls read their history files from
    ''' Application.StartupPath.
    ''' </summary>
    Private Function EcrireFichier(ByVal str_Nom As String, ByVal str_Contenu As String) As FileInfo
        Dim strChemin = Path.Combine(Application.StartupPath, str_Nom)
        File.WriteAllText(strChemin, str_Contenu)
        m_lstFichiers.Add(strChemin)
        Return New FileInfo(strChemin)
    End Function

    ''' <summary>
    ''' Docked and shown so the control's children exist and are laid out before they are searched
    ''' or clicked.
    ''' </summary>
    Private Function Montrer(Of T As Control)(ByVal ctl As T) As T
        ctl.Dock = DockStyle.Fill
        m_frm.Size = New Drawing.Size(820, 660)
        m_frm.Controls.Add(ctl)
        m_frm.Show()
        Return ctl
    End Function

    ''' <summary>
    ''' Recursive search. Single throws if the name is missing or repeated.
    ''' </summary>
    Private Shared Function Trouver(Of T As Control)(ByVal parent As Control, ByVal str_Nom As String) As T
        Return CType(parent.Controls.Find(str_Nom, True).Single(), T)
    End Function

    ''' <summary>Le bouton qui montre l'élément nommé de PanelAide.</summary>
    Private Shared Function Element(ByVal panel As PanelAide, ByVal str_Nom As String) As Button
        ' Searches the two item panels in order and returns the first match, or Nothing if neither
        ' holds the item.
        For Each strPanel In {"ItemPanelSupport", "ItemPanelAutre"}
            Dim ip = Trouver(Of ItemPanel)(panel, strPanel)
            Dim item = ip.Items(str_Nom)
            ' The item is reached through the control the panel shows for it, so PerformClick acts
            ' as a real click.
            If item IsNot Nothing Then Return CType(ip.GetItemControl(item), Button)
        Next
        Return Nothing
    End Function

    Private Shared Function Vue(ByVal histo As HistoriqueVersions) As GridView
        Return CType(Trouver(Of GridControl)(histo, "GridControlHistorique").MainView, GridView)
    End Function

    ''' <summary>Les Id des lignes montrées et le texte de la ligne de groupe.</summary>
    Private Shared Function Montre(ByVal histo As HistoriqueVersions) As String
        ' Example: one data row with Id 4 and one group text give "4 | Version 1.2 (…)"; multiple
        ' group texts are joined with " / ".
        Dim gv = Vue(histo)
        Dim lstId As New List(Of String)
        For i = 0 To gv.DataRowCount - 1
            lstId.Add(CStr(gv.GetDataRow(i)("Id")))
        Next
        Return String.Join(",", lstId) & " | " & String.Join(" / ", gv.TextesGroupes)
    End Function
#End Region

    <Fact>
    Public Sub J1_LesElementsLevent_LeursEvenements()
        Dim panel = Montrer(New PanelAide())
        Dim lstEvenements As New List(Of String)
        AddHandler panel.Ouvrir_Aide, Sub() lstEvenements.Add("Ouvrir_Aide")
        AddHandler panel.Lancer_Guide, Sub() lstEvenements.Add("Lancer_Guide")
        AddHandler panel.Lancer_Assistance, Sub(t) lstEvenements.Add("Lancer_Assistance(" & t & ")")
        AddHandler panel.Send_Mail, Sub() lstEvenements.Add("Send_Mail")
        AddHandler panel.Check_Update, Sub() lstEvenements.Add("Check_Update")
        panel.Afficher_Aide = True
        panel.Afficher_Guide = True
        panel.Demonstration = True

        ' Six buttons but five events: the licence button raises none.
        For Each strNom In {"ButtonItemAide", "ButtonItemmiseenroute", "ButtonItemassistanceenligne", "ButtonItemnouscontacter", "ButtonItemMaj", "ButtonItemlicence"}
            Element(panel, strNom).PerformClick()
        Next

        ' licence.exe absent du dossier du programme : l'échec est avalé, aucun événement.
        Assert.Equal({"Ouvrir_Aide", "Lancer_Guide", "Lancer_Assistance(2)", "Send_Mail", "Check_Update"}, lstEvenements)
        ' The cursor must be back to default after the clicks.
        Assert.Equal(Cursors.Default, Cursor.Current)
    End Sub

    <Fact>
    Public Sub J1_ElementLicence_DemarreLicenceExe()
        ' Un licence.exe de remplacement (programme .NET) dans le dossier du programme : il écrit son
        ' dossier de base dans le fichier témoin.
        Dim strTemoin = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' Empty placeholder so Dispose deletes the licence.exe that Save writes at the same path.
        EcrireFichier("licence.exe", "")
        ' Dynamic assembly saved to disk in the program folder, where PanelAide looks for
        ' licence.exe.
        Dim assemblage = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("licence"), Emit.AssemblyBuilderAccess.Save, Application.StartupPath)
        Dim programme = assemblage.DefineDynamicModule("licence", "licence.exe").DefineType("Programme", TypeAttributes.Public)
        Dim main = programme.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static)
        Dim il = main.GetILGenerator()
        ' IL stack: the witness path, then AppDomain.CurrentDomain.BaseDirectory, then
        ' File.WriteAllText(path, text).
        il.Emit(Emit.OpCodes.Ldstr, strTemoin)
        il.Emit(Emit.OpCodes.Call, GetType(AppDomain).GetProperty("CurrentDomain").GetGetMethod())
        il.Emit(Emit.OpCodes.Callvirt, GetType(AppDomain).GetProperty("BaseDirectory").GetGetMethod())
        il.Emit(Emit.OpCodes.Call, GetType(File).GetMethod("WriteAllText", {GetType(String), GetType(String)}))
        il.Emit(Emit.OpCodes.Ret)
        programme.CreateType()
        ' Main as entry point makes the saved module an executable.
        assemblage.SetEntryPoint(main)
        assemblage.Save("licence.exe")

        Element(Montrer(New PanelAide()), "ButtonItemlicence").PerformClick()

        ' Polls up to 100 × 100 ms, about 10 s. A non-empty length is required because the file
        ' can exist before its text is written.
        For i = 1 To 100
            If File.Exists(strTemoin) AndAlso New FileInfo(strTemoin).Length > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' BaseDirectory ends with a separator, so matching StartupPath plus separator proves
        ' licence.exe ran with the program folder as its base.
        Assert.Equal(Application.StartupPath & Path.DirectorySeparatorChar, File.ReadAllText(strTemoin))
        File.Delete(strTemoin)
    End Sub

    <Fact>
    Public Sub J1_Demonstration_Guide_Aide_ActiventOuMontrent()
        Dim panel = Montrer(New PanelAide())
        Dim intMaj = 0
        AddHandler panel.Check_Update, Sub() intMaj += 1
        panel.Demonstration = False
        panel.Afficher_Guide = False
        panel.Afficher_Aide = False

        ' PerformClick raises nothing on a disabled button, so Demonstration False means no
        ' Check_Update.
        Element(panel, "ButtonItemMaj").PerformClick()
        Assert.Equal(0, intMaj)
        Assert.False(Element(panel, "ButtonItemMaj").Enabled)
        Assert.False(Element(panel, "ButtonItemmiseenroute").Visible)
        Assert.False(Element(panel, "ButtonItemAide").Visible)

        ' Setting the property back to True shows the element again.
        panel.Afficher_Aide = True
        Assert.True(panel.Afficher_Aide)
        Assert.True(Element(panel, "ButtonItemAide").Visible)
    End Sub

    <Fact>
    Public Sub J1_LogicielCRC_ChargeHistoriqueCRC_EtRenommeLesLegendes()
        ' Both files are written so the test can prove only the software-specific one ends up
        ' shown; its last version is renamed to tell them apart.
        EcrireFichier("historique.xml", CONST_HISTO)
        EcrireFichier("HistoriqueCRC.xml", CONST_HISTO.Replace("<Version>1.2</Version>", "<Version>CRC 3</Version>"))
        Dim panel = Montrer(New PanelAide())

        panel.Logiciel = "CRC"

        Assert.Equal("CRC", panel.Logiciel)
        ' Last version of the specific file, with its single visible line.
        Assert.Equal("4 | Version CRC 3 (03/03/2026)", Montre(Trouver(Of HistoriqueVersions)(panel, "HistoriqueVersions1")))
        ' Seules les versions de HistoriqueCRC.xml (pas celles de historique.xml lu d'abord) : Précédent grisé à la première.
        Dim btnPrecedent = Trouver(Of SimpleButton)(panel, "ButtonPrecedent")
        ' Two Previous clicks reach the first of the three versions. Previous being disabled there
        ' shows no extra versions came from the generic file.
        btnPrecedent.PerformClick()
        btnPrecedent.PerformClick()
        Assert.False(btnPrecedent.Enabled)
        Assert.Equal("A propos de CRC", Trouver(Of LabelControl)(panel, "lbl_Apropos").Text)
        Assert.StartsWith("Aide de CRC", Element(panel, "ButtonItemAide").Text)
        Assert.Contains("Gestion de ma clé de protection du logiciel CRC", Element(panel, "ButtonItemlicence").Text)
        ' The tooltip component is a private property, read by reflection.
        Dim infobulles = CType(GetType(PanelAide).GetProperty("SuperTooltip_Frmaccueil", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), SuperTooltip)
        Assert.Equal("Cliquez ici pour afficher l'aide de CRC.", infobulles.GetSuperTooltip(panel.Controls.Find("ItemPanelSupport", True).OfType(Of ItemPanel).Single().Items("ButtonItemAide")).BodyText)
    End Sub

    <Fact>
    Public Sub J2_DerniereVersionMontree_PuisPrecedenteEtSuivante()
        Dim histo = Montrer(New HistoriqueVersions())
        Dim btnPrecedent = Trouver(Of SimpleButton)(histo, "ButtonPrecedent")
        Dim btnSuivant = Trouver(Of SimpleButton)(histo, "ButtonSuivant")

        ' True when the file loaded.
        Assert.True(histo.RemplirHistorique(EcrireFichier("histo_j2.xml", CONST_HISTO)))

        ' Dernière version du fichier ; seules Categorie et Libelle restent visibles (Columns("Type") cache aussi Image).
        Assert.Equal("4 | Version 1.2 (03/03/2026)", Montre(histo))
        ' Only two columns stay visible.
        Assert.Equal(2, Trouver(Of GridControl)(histo, "GridControlHistorique").Grille.Columns.Count)
        Assert.False(btnSuivant.Enabled)
        Assert.True(btnPrecedent.Enabled)

        ' Version 1.1 : la ligne Afficher = 0 reste cachée.
        btnPrecedent.PerformClick()
        Assert.Equal("2 | Version 1.1 (02/02/2026)", Montre(histo))
        Assert.True(btnSuivant.Enabled)

        ' Première version : Précédent grisé.
        btnPrecedent.PerformClick()
        Assert.Equal("1 | Version 1.0 (01/01/2026)", Montre(histo))
        Assert.False(btnPrecedent.Enabled)

        ' Retour à la dernière : Suivant grisé.
        btnSuivant.PerformClick()
        btnSuivant.PerformClick()
        Assert.Equal("4 | Version 1.2 (03/03/2026)", Montre(histo))
        Assert.False(btnSuivant.Enabled)
        Assert.True(btnPrecedent.Enabled)

        ' Un fichier chargé depuis la première version : Précédent revient avec la dernière.
        btnPrecedent.PerformClick()
        btnPrecedent.PerformClick()
        ' Loading a new file while on the first version resets to its last version, so Previous is
        ' enabled again.
        Assert.True(histo.RemplirHistorique(EcrireFichier("histo_j2_bis.xml", CONST_HISTO)))
        Assert.True(btnPrecedent.Enabled)
    End Sub

    <Fact>
    Public Sub J2_FichierSansVersion_MontreLErreur_EtRendFalse()
        Dim histo = Montrer(New HistoriqueVersions())
        Dim lstBoites As New List(Of String)
        ' MsgBox est une vraie boîte modale : un minuteur la ferme en notant son titre.
        Dim minuteur As New Timer With {.Interval = 200}
        ' Every 200 ms, each open modal form has its title recorded and is closed, so MsgBox
        ' cannot block the test.
        AddHandler minuteur.Tick, Sub()
                                      ' ToList copies the list first, because closing forms
                                      ' changes Application.OpenForms.
                                      For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                          lstBoites.Add(frm.Text)
                                          frm.Close()
                                      Next
                                  End Sub
        minuteur.Start()
        Try
            ' A file without a Version element makes RemplirHistorique return False.
            Assert.False(histo.RemplirHistorique(EcrireFichier("histo_sans_version.xml", "<Historique><Ligne><Id>1</Id><Libelle>L1</Libelle></Ligne></Historique>")))
        Finally
            minuteur.Dispose()
        End Try
        ' Exactly one error box was shown.
        Assert.Single(lstBoites)
    End Sub

End Class
