Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Xml.Linq
Imports DevExpress.XtraEditors
Imports Synchronisation_Gmail2

''' <summary>
''' S3 : la synchronisation des contacts Outlook, ouverte comme l'hôte l'ouvre (ModeOutlook de
''' l'exemple), sur le remplaçant de SQL Server et le fichier du remplaçant d'Outlook ; S5 pour son journal.
''' </summary>
Public Class SynchroOutlookTests
    Inherits BaseSqlDeTest

#Region "Déclarations"
    Private ReadOnly m_str_Outlook As String = Path.Combine(Dossier, "outlook.xml")
    Private ReadOnly m_str_Messages As New List(Of String)
    Private ReadOnly m_dte_Ancienne As New Date(2026, 1, 5, 10, 0, 0)
#End Region

#Region "Préparation"

    Public Sub New()
        Environment.SetEnvironmentVariable("OUTLOOK_FICHIER", m_str_Outlook)
        Executer("INSERT INTO CONTACT_CATEGORIES (Libelle, Couleur) VALUES ('Clients', -65536)")
    End Sub

    Public Overrides Sub Dispose()
        Environment.SetEnvironmentVariable("OUTLOOK_FICHIER", Nothing)
        MyBase.Dispose()
    End Sub

#End Region

#Region "Outils"

    ''' <summary>Un utilisateur et ses options Outlook, comme l'hôte les enregistre.</summary>
    Private Sub AjouterUtilisateur(ByVal strLogin As String, ByVal blnDroits As Boolean, ByVal strDossiers As String, ByVal strDossierAjout As String)
        Executer("INSERT INTO UTILISATEURS (Login, TypeDroits, Activer_Synchro_Contact, OutlookDossiersSynchronisation, OutlookSynchroniserContactsArchives, OutlookAjouterContactsDansOutlook, OutlookAjouterContactsDansValnenia, OutlookSupprimerContactsDansOutlook, OutlookDossierAjoutContact) VALUES (@p0, 1, @p1, @p2, 0, 1, 1, 1, @p3)",
                 strLogin, blnDroits, strDossiers, strDossierAjout)
    End Sub

    Private Function AjouterContact(ByVal strNom As String, ByVal strPrenom As String, ByVal blnArchive As Boolean) As Integer
        Return CInt(Executer("INSERT INTO CONTACT (Nom, Prenom, Affiche_Comme, Tel_Bureau, Categories, Archive, DateModif) VALUES (@p0, @p1, @p2, '0102030405', '#1#;', @p3, @p4); SELECT SCOPE_IDENTITY()",
                             strNom, strPrenom, strNom & ", " & strPrenom, blnArchive, m_dte_Ancienne))
    End Function

    ''' <summary>Le dossier Contacts du fichier d'Outlook, un élément Contact par contact donné.</summary>
    Private Sub EcrireOutlook(ParamArray ByVal contacts() As XElement)
        Dim xDossier As New XElement("Dossier", New XAttribute("Nom", "Contacts"), New XAttribute("ParDefaut", "true"), contacts)
        Call New XDocument(New XElement("Outlook", New XElement("Banque", New XAttribute("Nom", "Dossiers personnels"), xDossier))).Save(m_str_Outlook)
    End Sub

    Private Shared Function ContactOutlook(ByVal strNom As String, ByVal strPrenom As String, ByVal strLien As String, ParamArray ByVal champs() As XElement) As XElement
        Dim x As New XElement("Contact", New XAttribute("LastModificationTime", "2026-06-01T09:00:00"),
                              New XElement("FileAs", strNom & ", " & strPrenom), New XElement("LastName", strNom), New XElement("FirstName", strPrenom), champs)
        If strLien IsNot Nothing Then x.Add(New XElement("ProprieteUtilisateur", New XAttribute("Nom", "IdContactValnenia"), strLien))
        Return x
    End Function

    ''' <summary>Les contacts enregistrés dans Outlook : nom affiché et identifiant Valnenia du lien, nombre ou XML (-1 sans lien).</summary>
    Private Function LireOutlook() As Dictionary(Of String, Integer)
        Dim resultat As New Dictionary(Of String, Integer)
        For Each x In XDocument.Load(m_str_Outlook).Descendants("Contact")
            Dim xLien = x.Elements("ProprieteUtilisateur").FirstOrDefault
            Dim intId = -1
            If xLien IsNot Nothing Then intId = CInt(If(IsNumeric(xLien.Value), xLien.Value, XDocument.Parse(xLien.Value).Descendants("IdContactValnenia").First.Value))
            resultat.Add(x.Element("FileAs").Value, intId)
        Next
        Return resultat
    End Function

    ''' <summary>Les contacts de la base : "Nom|Prenom|Mail_1|Tel_Bureau|Categories" par IdContact.</summary>
    Private Function LireContacts() As Dictionary(Of Integer, String)
        Dim resultat As New Dictionary(Of Integer, String)
        Using ta As New Dst_ContactsTableAdapters.CONTACTTableAdapter
            For Each r As Dst_Contacts.CONTACTRow In ta.GetData
                resultat.Add(r.IdContact, String.Join("|", {r("Nom"), r("Prenom"), r("Mail_1"), r("Tel_Bureau"), r("Categories")}))
            Next
        End Using
        Return resultat
    End Function

    ''' <summary>
    ''' Ouvre la fenêtre comme l'exemple (ModeOutlook.Preparer) et attend la boîte de fin ; rend le
    ''' journal que le clic sur l'étiquette écrit (S5).
    ''' </summary>
    Private Function Synchroniser(ByVal strLogin As String) As String
        m_str_Messages.Clear()
        Dim blnFin As Boolean = False
        XtraMessageBox.Gestionnaire = Function(args)
                                          SyncLock m_str_Messages
                                              m_str_Messages.Add(args.Text)
                                          End SyncLock
                                          If args.Caption = "Synchronisation" Then blnFin = True
                                          Return DialogResult.OK
                                      End Function
        Try
            Using frm = SynchronisationGmail2.Example.ModeOutlook.Preparer(strLogin, ChaineConnexion)
                frm.Show()
                Dim dteLimite = Now.AddSeconds(60)
                Do Until blnFin OrElse Now > dteLimite
                    Application.DoEvents()
                    Thread.Sleep(10)
                Loop
                Assert.True(blnFin, "la synchronisation ne s'est pas terminée")
                Application.DoEvents()

                Dim lbl = frm.Controls.Find("lblInfosActionContacts", True)(0)
                Assert.Equal("Synchronisation terminée (Cliquez ici pour visualiser le rapport)", lbl.Text)
                Dim strJournal = Path.Combine(Path.GetTempPath(), "Log_Sync_Contacts.txt")
                File.Delete(strJournal)
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lbl, {EventArgs.Empty})
                Dim strTexte = File.ReadAllText(strJournal)
                File.Delete(strJournal)
                Return strTexte
            End Using
        Finally
            XtraMessageBox.Gestionnaire = Nothing
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Deux contacts dans la base, trois dans Outlook (dont un lié à la base et plus récent) : les deux
    ''' contacts Outlook sans lien entrent dans la base et sont liés, le contact que n'a pas Outlook y est
    ''' créé, la paire liée prend les données d'Outlook ; un second passage ne change rien. L'adresse venue de la base
    ''' est de type SMTP dans Outlook.
    ''' </summary>
    <Fact>
    Public Sub UnPassageDansLesDeuxSensPuisUnSecondNeChangeRien()
        AjouterUtilisateur("jean", True, "", "\\Dossiers personnels\Contacts")
        Dim intDupont = AjouterContact("Dupont", "Jean", False)
        Dim intBernard = AjouterContact("Bernard", "Luc", False)
        Executer("UPDATE CONTACT SET TypeMail = 0; UPDATE CONTACT SET Mail_1 = 'luc@bernard.fr' WHERE IdContact = @p0", intBernard)
        EcrireOutlook(ContactOutlook("Dupont", "Jean", intDupont.ToString, New XElement("Email1Address", "jean@dupont.fr")),
                      ContactOutlook("Martin", "Paul", Nothing, New XElement("Categories", "Clients;")),
                      ContactOutlook("Leroy", "Anne", Nothing, New XElement("Categories", "Fournisseurs;")))

        Dim strJournal = Synchroniser("jean")

        Assert.Contains("La synchronisation des contacts est terminée.", m_str_Messages)
        Dim contacts = LireContacts()
        Assert.Equal(4, contacts.Count)
        Assert.Equal("Dupont|Jean|jean@dupont.fr||", contacts(intDupont))
        Assert.Equal("Bernard|Luc|luc@bernard.fr|0102030405|#1#;", contacts(intBernard))
        Dim categories = CStr(Executer("SELECT Id FROM CONTACT_CATEGORIES WHERE Libelle = 'Fournisseurs'"))
        Assert.Equal(2, CInt(Executer("SELECT COUNT(*) FROM CONTACT_CATEGORIES")))
        Dim outlook = LireOutlook()
        Assert.Equal(4, outlook.Count)
        Assert.Equal(intDupont, outlook("Dupont, Jean"))
        Assert.Equal(intBernard, outlook("Bernard, Luc"))
        Assert.Equal("Martin|Paul|||#1#;", contacts(outlook("Martin, Paul")))
        Assert.Equal("Leroy|Anne|||#" & categories & "#;", contacts(outlook("Leroy, Anne")))
        Assert.Contains("Journal de synchronisation des contacts Valnenia et Outlook", strJournal)
        Assert.Contains("Mise à jour du contact [Dupont, Jean] de Outlook vers Valnenia.", strJournal)
        Assert.Contains("Création du contact [Martin, Paul] dans Valnenia.", strJournal)
        Assert.Contains("Création du contact [Bernard, Luc] dans Outlook.", strJournal)

        strJournal = Synchroniser("jean")

        Assert.Equal(contacts, LireContacts())
        Assert.Equal(outlook, LireOutlook())
        Assert.Equal(2, CInt(Executer("SELECT COUNT(*) FROM CONTACT_CATEGORIES")))
        Assert.Contains("Mise à jour du contact [Dupont, Jean] de Valnenia vers Outlook.", strJournal)
        Assert.DoesNotContain("Création", strJournal)
        Assert.Equal({"Bernard, Luc|SMTP", "Dupont, Jean|SMTP"}, From x In XDocument.Load(m_str_Outlook).Descendants("Contact") Where x.Element("Email1AddressType") IsNot Nothing
                                                                 Order By x.Element("FileAs").Value Select x.Element("FileAs").Value & "|" & x.Element("Email1AddressType").Value)
    End Sub

    ''' <summary>
    ''' Un utilisateur sans droit d'ajout, un dossier à synchroniser qui n'existe pas (le dossier Contacts
    ''' par défaut est pris) : le contact Outlook sans lien n'entre pas dans la base, celui dont la ligne a
    ''' disparu est supprimé d'Outlook, la ligne archivée liée reste telle quelle et n'est pas recréée.
    ''' </summary>
    <Fact>
    Public Sub SansDroitLigneSupprimeeLigneArchiveeEtDossierInexistant()
        AjouterUtilisateur("paul", False, "\\Dossiers personnels\Inexistant", "")
        Dim intArchive = AjouterContact("Archive", "Eve", True)
        EcrireOutlook(ContactOutlook("Archive", "Eve", intArchive.ToString, New XElement("Email1Address", "eve@archive.fr")),
                      ContactOutlook("Supprime", "Max", "99"),
                      ContactOutlook("Nouveau", "Ida", Nothing))
        Dim contacts = LireContacts()

        Synchroniser("paul")

        Assert.Equal(contacts, LireContacts())
        Dim outlook = LireOutlook()
        Assert.Equal(2, outlook.Count)
        Assert.Equal(intArchive, outlook("Archive, Eve"))
        Assert.Equal(-1, outlook("Nouveau, Ida"))
    End Sub

End Class
