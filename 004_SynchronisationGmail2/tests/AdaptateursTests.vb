Imports System.Data.SqlClient
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Synchronisation_Gmail2
Imports Synchronisation_Gmail2.Dst_ContactsTableAdapters

''' <summary>
''' Les adaptateurs et le SQL du programme sur la base Valnenia5 (remplaçant de SQL Server).
''' </summary>
Public Class AdaptateursTests
    Inherits BaseSqlDeTest

#Region "Contacts"

    ''' <summary>
    ''' Each adapter call here must report exactly one affected row. The base class gives every test
    ''' a new database, so Fill returning 1 also shows the table started empty.
    ''' </summary>
    <Fact>
    Public Sub InterlocuteurAjouteLuModifieSupprime()
        Dim ta As New CONTACT_INTERLOCUTEURTableAdapter
        Assert.Equal(1, ta.Insert("Sophie", Nothing, 7, "0611111111", "sophie@leroy.fr", Nothing))
        Dim tbl As New Dst_Contacts.CONTACT_INTERLOCUTEURDataTable
        Assert.Equal(1, ta.Fill(tbl))
        Dim ligne = tbl.Single()
        Assert.Equal("sophie@leroy.fr", ligne.Mail)
        ligne.Mail = "s.leroy@leroy.fr"
        Assert.Equal(1, ta.Update(tbl))
        Assert.Equal("s.leroy@leroy.fr", ta.GetData().Single().Mail)
        ' The values passed to Delete are the ones now stored, including the changed mail. After
        ' Update, the row's accepted values hold the new mail, not the inserted one.
        Assert.Equal(1, ta.Delete(ligne.IdInterlocuteur, "Sophie", Nothing, 7, "0611111111", "s.leroy@leroy.fr", Nothing))
        Assert.Empty(ta.GetData())
    End Sub

    ''' <summary>Comme CreerContactValnenia : la ligne ajoutée reçoit l'IdContact de la base ; une ligne
    ''' modifiée ailleurs depuis sa lecture est refusée.</summary>
    <Fact>
    Public Sub ContactRecoitSonIdEtLaConcurrenceEstVerifiee()
        ' Each new row is saved on its own with Update(ligne), right after it is added. That lets
        ' every insert write its generated IdContact back into the in-memory row before the next
        ' row is created.
        Dim ta As New CONTACTTableAdapter
        Dim tbl As New Dst_Contacts.CONTACTDataTable
        For Each strNom In {"DUPONT", "MARTIN"}
            Dim ligne = tbl.NewCONTACTRow
            ligne.Nom = strNom
            ligne.Affiche_Comme = strNom
            tbl.AddCONTACTRow(ligne)
            ta.Update(ligne)
        Next
        Dim lue = ta.GetData()
        Assert.Equal(tbl.Select(Function(r) r.IdContact), lue.Select(Function(r) r.IdContact))
        Assert.Equal({"DUPONT", "MARTIN"}, lue.Select(Function(r) r.Nom))
        Assert.True(tbl(1).IdContact > tbl(0).IdContact)

        lue(0).Prenom = "Jean"
        Assert.Equal(1, ta.Update(lue))
        tbl(0).Prenom = "Paul"
        Assert.Throws(Of DBConcurrencyException)(Function() ta.Update(tbl(0)))
        Assert.Equal("Jean", ta.GetData()(0).Prenom)
    End Sub

#End Region

#Region "Rendez-vous"

    ''' <summary>FillBy : les rendez-vous qui touchent ou couvrent la fenêtre, plus les séries (Type = 1).</summary>
    <Fact>
    Public Sub RendezVousLusSurUneFenetreDeDates()
        Dim ta As New Dst_RDVTableAdapters.RENDEZVOUSTableAdapter
        Dim tbl As New Dst_RDV.RENDEZVOUSDataTable
        Dim dtmJour As New Date(2026, 3, 10)
        ' The window is dtmJour to dtmJour+7, and each row lasts 26 h from its offset. "Avant"
        ' runs from day -5 to about day -3.9, so it is out. "Chevauche" runs from day -1 to day 0
        ' plus 2 h, so it overlaps the start. "Après" starts at day 9, past the end. "Série" ends
        ' long before the window but has Type 1.
        For Each rdv In {Tuple.Create("Avant", -5, 0), Tuple.Create("Chevauche", -1, 0), Tuple.Create("Dedans", 1, 0),
                         Tuple.Create("Après", 9, 0), Tuple.Create("Série", -30, 1)}
            Dim ligne = tbl.NewRENDEZVOUSRow
            ligne("Sujet") = rdv.Item1
            ligne("Datedebut") = dtmJour.AddDays(rdv.Item2)
            ligne("Datefin") = dtmJour.AddDays(rdv.Item2).AddHours(26)
            ligne("Type") = rdv.Item3
            tbl.AddRENDEZVOUSRow(ligne)
        Next
        ' This row starts before the window and ends after it, so it covers the whole range
        ' without either of its dates falling inside it.
        Dim englobe = tbl.NewRENDEZVOUSRow
        englobe("Sujet") = "Englobe"
        englobe("Datedebut") = dtmJour.AddDays(-1)
        englobe("Datefin") = dtmJour.AddDays(8)
        englobe("Type") = 0
        tbl.AddRENDEZVOUSRow(englobe)
        ta.Update(tbl)

        Dim lus As New Dst_RDV.RENDEZVOUSDataTable
        ta.FillBy(lus, dtmJour, dtmJour.AddDays(7))
        ' The subjects are sorted so the assertion does not depend on the order FillBy returns
        ' rows.
        Assert.Equal({"Chevauche", "Dedans", "Englobe", "Série"}, lus.Select(Function(r) CStr(r("Sujet"))).OrderBy(Function(s) s))
    End Sub

#End Region

#Region "Compte Gmail"

    ''' <summary>La date de dernière synchronisation du compte (UPDATE SYNCHRO_GMAIL de
    ''' Synchronisation_Contact.GroupeGmail.vb) ; un compte absent de la table le dit et ne change rien.</summary>
    <Fact>
    Public Sub DateDeDerniereSynchroEnregistreeParCompte()
        Dim ta As New Dst_Synchro_GmailTableAdapters.SYNCHRO_GMAILTableAdapter
        Dim tbl As New Dst_Synchro_Gmail.SYNCHRO_GMAILDataTable
        For Each strCompte In {"autre@gmail.com", "compte.test@gmail.com"}
            Dim ligne = tbl.NewSYNCHRO_GMAILRow
            ligne.Compte = strCompte
            ligne.LastmailUpdate = New Date(2026, 1, 1)
            tbl.AddSYNCHRO_GMAILRow(ligne)
        Next
        ta.Update(tbl)
        Dim dtmNouvelle As New Date(2026, 2, 3, 4, 5, 6)
        Dim strMessages As New List(Of String)
        ' The handler records each message text and answers OK, so no dialog waits for a click.
        ' The Finally block clears it even if a step throws.
        XtraMessageBox.Gestionnaire = Function(args)
                                          strMessages.Add(args.Text)
                                          Return DialogResult.OK
                                      End Function
        Try
            For Each strLogin In {"Compte.Test@gmail.com", "inconnu@gmail.com"}
                Using frm As New Synchronisation_Contact("", Synchronisation_Contact.tModeSynchro.GMail)
                    ' LoginGmail and DateDerniere_Synchro are non-public, so they are reached
                    ' through reflection. The login is set before the getter and setter run so
                    ' both work with it.
                    GetType(Synchronisation_Contact).GetField("LoginGmail", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, strLogin)
                    Dim prop = GetType(Synchronisation_Contact).GetProperty("DateDerniere_Synchro", BindingFlags.NonPublic Or BindingFlags.Instance)
                    ' The value read is discarded. The getter is called so the read path runs for
                    ' each login, as well as the write on the next line.
                    prop.GetValue(frm)
                    prop.SetValue(frm, dtmNouvelle)
                End Using
            Next
        Finally
            XtraMessageBox.Gestionnaire = Nothing
        End Try

        ' The other account keeps its first date, so the write touched only the matching account.
        ' The unknown login changed neither row.
        Assert.Equal({New Date(2026, 1, 1), dtmNouvelle}, ta.GetData().Select(Function(r) r.LastmailUpdate))
        Assert.Equal({"Compte Gmail non trouvé dans la table.", "Compte Gmail non trouvé dans la table."}, strMessages)
    End Sub

#End Region

End Class
