' Keeps a Google Contacts group titled "Valnenia" in step with the local contact database, and
' handles the sync bookkeeping and text parsing around it. CreerGroupeValneniaDansGmail finds or
' creates the group and stores its Id in IdGroupeValnenia. The count and purge methods query by
' that Id, so it must be set before they run. Purging, exporting through CreerContactGmail and
' importing through CreerContactValnenia all append to StrDernierLogContacts and advance the
' progress display. The last sync date is read and written per Gmail account in the SYNCHRO_GMAIL
' table, keyed by IdCompteEncours.
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.GData.Contacts
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors


Imports Google.Apis.People.v1
Imports Google.Apis.Requests
Imports Google.Apis.Services
Imports GData = Google.GData

Imports System.Data.SqlClient


Partial Public Class Synchronisation_Contact
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub CreerGroupeValneniaDansGmail()
        Try

            Dim peopleRequest As PeopleResource.ConnectionsResource.ListRequest = service.People.Connections.List("people/me")
            peopleRequest.PersonFields = "names"
            Dim peopleProfile As Google.Apis.People.v1.Data.ListConnectionsResponse = peopleRequest.Execute()

            Dim contact1 As New Google.GData.Contacts.ContactEntry()

            With contact1
                .Name = New Google.GData.Extensions.Name()
                .Name.FullName = "VALNENIAFullName"
                .Name.GivenName = "VALNENIAGivenName"
                .Name.FamilyName = "VALNENIAFamilyName"
            End With

            Dim organization1 As New Google.GData.Extensions.Organization()

            With organization1
                .Name = "ValneniaName"
                .Primary = CType("True", Boolean)
            End With

            contact1.Organizations.Add(organization1)

            ' Lists every contact group of the authenticated ("default") account through the GData
            ' client cr.
            Dim groupsQuery As GroupsQuery = New GroupsQuery(GroupsQuery.CreateGroupsUri("default"))
            Dim feedGroupes As Feed(Of Google.Contacts.Group) = cr.Get(Of Google.Contacts.Group)(groupsQuery)

            ''Récupération du groupe Valnenia.
            For Each Titre As Google.Contacts.Group In feedGroupes.Entries
                ' The group is found by its title. The first group named "Valnenia" is reused; a
                ' new one is created only when none exists.
                If Titre.Title = "Valnenia" Then
                    IdGroupeValnenia = Titre.Id
                    Exit Sub
                End If
            Next

            ' Reached only when no existing group is titled "Valnenia", so a group is never
            ' created twice in one pass.
            Dim newGroup As New Google.Contacts.Group
            newGroup.Title = "Valnenia"

            Dim uri As New Uri(GroupsQuery.CreateGroupsUri("default"))

            ' The server returns the stored group, and only that copy carries the Id assigned by
            ' Google.
            Dim createdGroup As Google.Contacts.Group = cr.Insert(Of Google.Contacts.Group)(uri, newGroup)

            ' If an exception occurs before this line, IdGroupeValnenia keeps its earlier value,
            ' and the later group queries use that value.
            IdGroupeValnenia = createdGroup.Id

        Catch ex As System.Exception
            ' Errors are logged and shown but not rethrown, so the caller carries on.
            StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "CreerGroupeValneniaDansGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function CalculerNombreContactToDelete() As Integer
        Try
            ' The query is restricted to members of the Valnenia group through its Id.
            Dim groupQuery As New GData.Contacts.ContactsQuery(GData.Contacts.ContactsQuery.CreateContactsUri("default"))
            groupQuery.Group = IdGroupeValnenia
            Dim feed = cr.Get(Of Google.Contacts.Contact)(groupQuery)

            ' TotalResults is the count the server reports for the whole query, not the number of
            ' entries in this page.
            Return feed.TotalResults
        Catch ex As System.Exception
            ' Any failure reads as an empty group, so callers see 0 rather than an exception.
            Return 0
        End Try
    End Function

    Private Sub SupprimerContactsDuGroupeValnenia()

        Try


            ' One query returns a single page of members, so the group is queried again after each
            ' round until the server reports none left.
            Dim bln_ResteContact As Boolean = True
            While bln_ResteContact


                Dim groupQuery As New GData.Contacts.ContactsQuery(GData.Contacts.ContactsQuery.CreateContactsUri("default"))
                groupQuery.Group = IdGroupeValnenia
                Dim feed = cr.Get(Of Google.Contacts.Contact)(groupQuery)

                Dim listSupprimer As New List(Of Google.Contacts.Contact)
                Dim listContactGroupesSupprimer As New List(Of Google.Contacts.Contact)
                For Each oContact As Google.Contacts.Contact In feed.Entries
                    ' Advances the progress display once per contact handled, including contacts
                    ' that are only unlinked.
                    RafraichirAvancement(tEtatAvancement.Avancement, 1)

                    ' A contact in more than one group only loses its Valnenia membership. A
                    ' contact that belongs to this group alone is deleted.
                    If oContact.GroupMembership.Count > 1 Then
                        Dim kk As Integer

                        ' Walks backwards so RemoveAt does not shift the indexes still to be
                        ' visited.
                        For kk = oContact.GroupMembership.Count - 1 To 0 Step -1

                            ' Memberships are matched by comparing HRef with the group Id kept in
                            ' IdGroupeValnenia.
                            If oContact.GroupMembership(kk).HRef = IdGroupeValnenia Then
                                oContact.GroupMembership.RemoveAt(kk)
                            End If
                        Next
                        ' Marks the contact as an update in the batch, so it is saved without the
                        ' Valnenia membership.
                        oContact.BatchData = New Google.GData.Client.GDataBatchEntryData()
                        oContact.BatchData.Type = Google.GData.Client.GDataBatchOperationType.update

                        listContactGroupesSupprimer.Add(oContact)
                    Else
                        oContact.BatchData = New Google.GData.Client.GDataBatchEntryData()
                        oContact.BatchData.Type = Google.GData.Client.GDataBatchOperationType.delete

                        listSupprimer.Add(oContact)
                    End If

                Next

                ' Sends all deletions of this page as one batch to the batch URI the feed
                ' advertises.
                cr.Batch(listSupprimer, New Uri(feed.AtomFeed.Batch), Google.GData.Client.GDataBatchOperationType.delete)

                ' The updates go in a second batch to the same URI.
                cr.Batch(listContactGroupesSupprimer, New Uri(feed.AtomFeed.Batch), Google.GData.Client.GDataBatchOperationType.update)

                ' A fresh query decides whether another round is needed: a count of 0 ends the
                ' loop.
                bln_ResteContact = cr.Get(Of Google.Contacts.Contact)(groupQuery).TotalResults > 0
            End While


        Catch ex As System.Exception
            StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "SupprimerContactsGroupeValnenia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary> Recrée tous les contacts Valnenia dans Gmail </summary>
    Private Sub RecreerContactValneniaDansGmail(ByVal _ContactsToExport As List(Of Dst_Contacts.CONTACTRow))
        Try


            ' Each row advances the progress display, whether or not it is exported.
            For Each cont As Dst_Contacts.CONTACTRow In _ContactsToExport
                RafraichirAvancement(tEtatAvancement.Avancement, 1)
                ' With the filter on, only rows tagged with the selected category are sent to
                ' Gmail.
                If BlnFiltreCategorie Then
                    If cont.IsCategoriesNull = False Then
                        If cont.Categories <> "" Then
                            ' Categories are stored as "#"-marked Ids separated by ";": "#3;#12;"
                            ' gives "#3", "#12" and "". The blank entry is skipped, "#12" becomes
                            ' 12, and a match with the selected Id exports the row.
                            Dim tblCategories = cont.Categories.Split(";")
                            Dim blnExporter As Boolean = False
                            For Each c As String In tblCategories
                                If c.Trim <> "" Then
                                    ' A non-numeric entry makes CInt throw, which lands in the
                                    ' Catch and ends the whole export loop.
                                    If CInt(c.Replace("#", "")) = IdCategorieValneniaASynchroniser Then
                                        blnExporter = True
                                        Exit For
                                    End If
                                End If
                            Next

                            If blnExporter Then
                                CreerContactGmail(cont)
                                ' The log names the contact by its display name, or "(sans titre)"
                                ' when it has none.
                                StrDernierLogContacts.Append("CREATION du contact Gmail :" & If(cont.IsAffiche_CommeNull, "(sans titre)", cont.Affiche_Comme) & vbNewLine)
                            End If
                        End If
                    End If
                Else
                    ' Without a category filter, every row in the list is exported.
                    CreerContactGmail(cont)
                    StrDernierLogContacts.Append("CREATION du contact Gmail :" & If(cont.IsAffiche_CommeNull, "(sans titre)", cont.Affiche_Comme) & vbNewLine)
                End If

            Next

        Catch ex As System.Exception
            StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "RecreerTousLesContactsValneniaDansGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function GetZipCode(ByVal strExpr As String, ByVal Typadr As TypeInfoAdresse) As String
        ' Group 1 is everything up to the last whitespace followed by 4 or 5 digits, group 2 those
        ' digits and group 3 the rest. "12 rue X 75001 Paris" gives "12 rue X ", "75001" and "
        ' Paris".
        Dim oRegex As New Regex("(^.*\s)(\d{4,5})(.*$)")

        ' Line breaks become spaces, so a multi-line address is matched as a single line.
        strExpr = strExpr.Replace(Chr(13), " ").Replace(Chr(10), " ")

        Select Case Typadr
            Case TypeInfoAdresse.Rue
                ' Without a match, Replace returns the text unchanged, so the whole address is
                ' treated as the street.
                Dim strFinal = oRegex.Replace(strExpr, "$1")
                If strFinal.Trim <> "" Then
                    ' Dashes in the street part are turned into line breaks.
                    strFinal = strFinal.Replace("-", vbCrLf).Replace(" - ", vbCrLf)
                End If
                Return strFinal
            Case TypeInfoAdresse.CP
                ' Without a match, both replacements return the same unchanged text, so this test
                ' means "a postcode was found".
                If oRegex.Replace(strExpr, "$2") <> oRegex.Replace(strExpr, "$1") Then
                    Dim strCp = oRegex.Replace(strExpr, "$2")
                    ' The postcode is cut short when it is longer than the CP_Bureau column
                    ' allows.
                    If strCp.Length > Dst_Contacts1.CONTACT.Columns("CP_Bureau").MaxLength Then strCp = strCp.Substring(0, Dst_Contacts1.CONTACT.Columns("CP_Bureau").MaxLength - 1)
                    Return strCp
                Else
                    Return ""
                End If
            Case TypeInfoAdresse.Ville
                ' The same test as for the postcode, here comparing group 3 with group 2. The city
                ' keeps any leading space from the match.
                If oRegex.Replace(strExpr, "$3") <> oRegex.Replace(strExpr, "$2") Then
                    Dim StrVille = oRegex.Replace(strExpr, "$3")
                    ' The city is cut short when it is longer than the Ville_Bureau column allows.
                    If StrVille.Length > Dst_Contacts1.CONTACT.Columns("Ville_Bureau").MaxLength Then StrVille = StrVille.Substring(0, Dst_Contacts1.CONTACT.Columns("Ville_Bureau").MaxLength - 1)
                    Return StrVille
                Else
                    Return ""
                End If
            Case Else
                Return ""
        End Select

    End Function

    Private Function Retrouver_Nom_Complet(ByVal str_Nom_Complet As String) As tNomComplet
        Try

            ' A blank name returns Nothing. A Nothing argument makes Trim throw, which ends in the
            ' Catch and also returns Nothing.
            If str_Nom_Complet.Trim(" ") = "" Then
                Return Nothing
            End If


            ' Runs of spaces yield no empty words, because empty entries are removed.
            Dim tblInfoNomComplet() As String = str_Nom_Complet.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)

            Dim oTNomComplet As New tNomComplet

            Dim iBoucle As Integer = 0

            'Titre
            'Recherche du titre dans le tableau
            If Array.IndexOf(g_tbl_titre, tblInfoNomComplet(iBoucle)) > -1 Then
                oTNomComplet.str_Titre = tblInfoNomComplet(0)
                iBoucle += 1
            End If


            'Prénom
            If tblInfoNomComplet.GetLength(0) - iBoucle >= 2 Then
                oTNomComplet.str_Prenom = tblInfoNomComplet(tblInfoNomComplet.GetLength(0) - 1)

                'NOM
                For i As Integer = iBoucle To tblInfoNomComplet.GetLength(0) - 2
                    oTNomComplet.str_Nom &= tblInfoNomComplet(i) & " "
                Next
                oTNomComplet.str_Nom = oTNomComplet.str_Nom.TrimEnd(" ")

            ElseIf tblInfoNomComplet.GetLength(0) > iBoucle Then
                oTNomComplet.str_Nom = tblInfoNomComplet(0 + iBoucle)
            End If

            Return oTNomComplet

        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the last sync date of the current Gmail account, and resolves IdCompteEncours on first
    ''' use.
    ''' </summary>
    Private Property DateDerniere_Synchro() As Date
        Get
            'Rafraichir la table SYNCHRO_GMAIL
            SynchrO_GMAILTableAdapter1.Fill(Dst_Synchro_Gmail1.SYNCHRO_GMAIL)

            Dim CptRw As Dst_Synchro_Gmail.SYNCHRO_GMAILRow = Nothing

            ' An Id of -1 means the account is not yet resolved. It is then looked up by login,
            ' ignoring case, and the last matching row wins.
            If IdCompteEncours = -1 Then
                For Each rw As Dst_Synchro_Gmail.SYNCHRO_GMAILRow In Dst_Synchro_Gmail1.SYNCHRO_GMAIL
                    If CType(rw, Dst_Synchro_Gmail.SYNCHRO_GMAILRow).Compte.ToLower = LoginGmail.ToLower Then
                        CptRw = rw
                    End If
                Next
                If CptRw Is Nothing Then
                    XtraMessageBox.Show("Compte Gmail non trouvé dans la table.", "Synchronisation Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' Caches the row Id so later reads and the setter use the primary-key lookup.
                    IdCompteEncours = CptRw.IdSynchro

                    ' When the stored date is NULL, the previously cached date is returned
                    ' unchanged.
                    If CptRw.IsLastmailUpdateNull = False Then
                        m_DateDerniere_Synchro = CptRw.LastmailUpdate
                    End If
                End If
            Else
                CptRw = CType(Dst_Synchro_Gmail1.SYNCHRO_GMAIL.FindByIdSynchro(IdCompteEncours), Dst_Synchro_Gmail.SYNCHRO_GMAILRow)
                If CptRw Is Nothing Then
                    XtraMessageBox.Show("Compte Gmail non trouvé dans la table.", "Synchronisation Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                    If CptRw.IsLastmailUpdateNull = False Then
                        m_DateDerniere_Synchro = CptRw.LastmailUpdate
                    End If
                End If
            End If

            ' If no row is found, an error is shown and the cached date is still returned.
            Return m_DateDerniere_Synchro
        End Get
        Set(ByVal value As Date)
            ' Writing requires a resolved account, so the getter must have found the row
            ' beforehand.
            If IdCompteEncours = -1 Then
                XtraMessageBox.Show("Compte Gmail non trouvé dans la table.", "Synchronisation Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Property
            End If

            ' Reuses the contact table adapter's connection and opens it only if it is not already
            ' open.
            If Me.ContactTableAdapter1.Connection.State <> ConnectionState.Open Then
                Me.ContactTableAdapter1.Connection.Open()
            End If

            ' Updates the database row directly, so the dataset copy stays stale until the next
            ' read reloads it.
            Dim myCommand As SqlCommand = New SqlCommand("Update SYNCHRO_GMAIL Set LastmailUpdate= @LastmailUpdate WHERE IdSynchro = @IdSynchro", Me.ContactTableAdapter1.Connection)
            myCommand.Parameters.AddWithValue("@LastmailUpdate", value)
            myCommand.Parameters.AddWithValue("@IdSynchro", IdCompteEncours)
            myCommand.ExecuteNonQuery()
            m_DateDerniere_Synchro = value
        End Set
    End Property

    ''' <summary>
    ''' Category Id used to filter the export. A value of -1 turns filtering off.
    ''' </summary>
    Public Property IdCategorieValneniaASynchroniser() As Integer
        Get
            Return m_IdCategorieValneniaASynchroniser
        End Get
        Set(ByVal value As Integer)
            m_IdCategorieValneniaASynchroniser = value
        End Set
    End Property

    ''' <summary>
    ''' True for any category Id other than -1.
    ''' </summary>
    Public ReadOnly Property BlnFiltreCategorie() As Boolean
        Get
            If m_IdCategorieValneniaASynchroniser = -1 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Stores the connection string in the application settings under "Valnenia5ConnectionString".
    ''' </summary>
    Public WriteOnly Property ConnexionSql() As String
        Set(ByVal value As String)
            My.Settings.Item("Valnenia5ConnectionString") = value
        End Set
    End Property

    ''' <summary>
    ''' Counts the local contacts created during the sync, and is incremented by
    ''' CreerContactValnenia.
    ''' </summary>
    Public Property NbContactsValneniamodif() As Integer
        Get
            Return m_NbContactsValneniamodif
        End Get
        Set(ByVal value As Integer)
            m_NbContactsValneniamodif = value
        End Set
    End Property

    ''' <summary> Permet de rajouter un contact valnenia </summary>
    Private Function CreerContactValnenia(ByVal oContact As Google.Contacts.Contact) As Integer
        Try

            ' A new contact row is filled from the Gmail contact through MajContactValnenia before
            ' it is added to the table.
            Dim ContactRw As Dst_Contacts.CONTACTRow = Dst_Contacts1.CONTACT.NewCONTACTRow

            MajContactValnenia(oContact, ContactRw, True)

            Dst_Contacts1.CONTACT.Rows.Add(ContactRw)
            ' Enregistré tout de suite : la base donne l'IdContact que l'on inscrit dans Gmail
            Me.ContactTableAdapter1.Update(ContactRw)
            ' Counted only after the row has been saved without error.
            m_NbContactsValneniamodif += 1

            Dim LnkRws() As Dst_Contacts.CONTACT_INTERLOCUTEURRow
            ' Link rows still carrying IdContact -1 are given the Id the database has just
            ' assigned.
            LnkRws = Dst_Contacts1.CONTACT_INTERLOCUTEUR.Select("IdContact =-1")

            For i As Integer = 0 To LnkRws.GetLength(0) - 1
                ' Les liens prennent l'IdContact donné par la base.
                LnkRws(i).IdContact = ContactRw.IdContact
            Next

            Return ContactRw.IdContact

        Catch ex As System.Exception
            StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "CreerContactValnenia", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' -1 tells the caller that creation failed. The error has already been logged and
            ' shown.
            Return -1
        End Try
    End Function

End Class
