Imports System.Xml
Imports System.IO
Imports System.Text
Imports System.Collections.Generic
Imports Google.Contacts
Imports Google.GData.Contacts
Imports Google.GData.Extensions
Imports Google.GData.Client
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Forms

Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.People.v1
Imports Google.Apis.People.v1.Data
Imports Google.Apis.Services
Imports Google.Apis.Util.Store
Imports System.Threading
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Requests

Partial Public Class Synchronisation_Contact
    Inherits XtraForm


    ''' <summary>
    ''' Adds one Base_Valnenia entry as the first child of the root, holding server, database and
    ''' contact id. Any exception is ignored and the caller serialises the document as it stands.
    ''' </summary>
    Private Sub AjouterBase(_XML As XmlDocument, _Id As Integer)
        Try
            Dim newBase As XmlElement = _XML.CreateElement("Base_Valnenia")
            _XML.DocumentElement.PrependChild(newBase)

            Dim newServeur As XmlElement = _XML.CreateElement("Serveur")
            Dim newIdCompteValnenia As XmlElement = _XML.CreateElement("Base")
            Dim newIdContactValnenia As XmlElement = _XML.CreateElement("IdContactValnenia")

            Dim VTxtServeur As XmlText = _XML.CreateTextNode(_InformationsServeur.DataSource)
            Dim VTxtIdValnenia As XmlText = _XML.CreateTextNode(_InformationsServeur.Database)
            Dim VTxtIdContactValnenia As XmlText = _XML.CreateTextNode(_Id)

            newBase.AppendChild(newServeur)
            newBase.AppendChild(newIdCompteValnenia)
            newBase.AppendChild(newIdContactValnenia)

            newServeur.AppendChild(VTxtServeur)
            newIdCompteValnenia.AppendChild(VTxtIdValnenia)
            newIdContactValnenia.AppendChild(VTxtIdContactValnenia)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the XML to store in the external field. For an empty value it builds a new Valnenia
    ''' root with one entry. Otherwise the entry matching the connection's DataSource and Database
    ''' gets its id replaced, or a new entry is added when none matches. Returns "" if the value is
    ''' not valid XML or a conversion fails.
    ''' </summary>
    Private Function EcrireIdValnenia(_ValeurOutlook As String, _Id As Integer) As String
        Try
            Dim VXMl As New XmlDocument()
            If _ValeurOutlook <> "" Then
                VXMl.LoadXml(_ValeurOutlook)

                Dim blnExiste As Boolean = False
                Dim ListBase As XmlNodeList = VXMl.GetElementsByTagName("Base_Valnenia")
                For Each ElementBase As XmlElement In ListBase
                    Dim Strserveur As String = ElementBase.Item("Serveur").InnerText
                    Dim strIdValnenia As String = ElementBase.Item("Base").InnerText
                    ' Every entry's id is converted before the server check, so a non-integer id
                    ' in any entry up to the match sends control to the Catch, and "" is returned.
                    Dim strIdContactValnenia As Integer = CInt(ElementBase.Item("IdContactValnenia").InnerText)

                    ' Server and database must both match, so the same database name on another
                    ' server counts as a different base.
                    If Strserveur.Equals(_InformationsServeur.DataSource) AndAlso strIdValnenia.Equals(_InformationsServeur.Database) Then
                        blnExiste = True
                        ElementBase.Item("IdContactValnenia").InnerText = _Id

                        Exit For
                    End If
                Next
                If blnExiste = False Then
                    Dim ListValnenia As XmlNodeList = VXMl.GetElementsByTagName("Valnenia")
                    AjouterBase(VXMl, _Id)
                End If
            Else
                Dim RacineValnenia As XmlElement = VXMl.CreateElement("Valnenia")
                VXMl.AppendChild(RacineValnenia)
                AjouterBase(VXMl, _Id)
            End If

            Dim sw As New StringWriter
            Dim Writer As New XmlTextWriter(sw)
            VXMl.Save(Writer)
            Return sw.ToString

        Catch ex As Exception

            Return ""
        End Try


    End Function

    ''' <summary>
    ''' A purely numeric value is an id stored without server information and counts as belonging to
    ''' any base. Otherwise the XML must hold an entry for the current DataSource and Database. When
    ''' none matches, control reaches End Function and the Boolean default False is returned.
    ''' </summary>
    Private Function ContactExisteDansCetteBase(_ValeurOutlook As String) As Boolean
        Try
            If _ValeurOutlook <> "" Then
                'Correspondance a l'identifiant valnenia
                Dim VEstNumeric As Boolean = IsNumeric(_ValeurOutlook)
                If VEstNumeric Then
                    Return True
                Else
                    Dim VXMl As New XmlDocument()

                    VXMl.LoadXml(_ValeurOutlook)
                    Dim ListBase As XmlNodeList = VXMl.GetElementsByTagName("Base_Valnenia")
                    For Each ElementBase As XmlElement In ListBase
                        Dim Strserveur As String = ElementBase.Item("Serveur").InnerText
                        Dim strIdValnenia As String = ElementBase.Item("Base").InnerText
                        If Strserveur.Equals(_InformationsServeur.DataSource) AndAlso strIdValnenia.Equals(_InformationsServeur.Database) Then
                            Return True
                        End If
                    Next
                End If

            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    'Verifie le parfit contact valnenia Associé
    '0 on ne connais pas
    '-1  Le contact valnenia n'existe pas
    'Sinon affiche le bon identifiant contact valnenia
    Private Function LireIdValnenia(_ValeurOutlook As String) As Integer
        Try
            ' Empty text and unreadable XML give -1. XML without an entry for this server and
            ' database falls through to End Function and gives the Integer default 0. A numeric
            ' value is returned as is.
            If _ValeurOutlook <> "" Then
                'Correspondance a l'identifiant valnenia
                Dim VEstNumeric As Boolean = IsNumeric(_ValeurOutlook)
                If VEstNumeric Then
                    Return CType(_ValeurOutlook, Integer)
                Else
                    Dim VXMl As New XmlDocument()

                    VXMl.LoadXml(_ValeurOutlook)
                    Dim ListBase As XmlNodeList = VXMl.GetElementsByTagName("Base_Valnenia")
                    For Each ElementBase As XmlElement In ListBase
                        Dim Strserveur As String = ElementBase.Item("Serveur").InnerText
                        Dim strIdValnenia As String = ElementBase.Item("Base").InnerText
                        ' This conversion runs before the server check, so a non-integer id in any
                        ' entry up to the match gives -1.
                        Dim strIdContactValnenia As Integer = CInt(ElementBase.Item("IdContactValnenia").InnerText)

                        If Strserveur.Equals(_InformationsServeur.DataSource) AndAlso strIdValnenia.Equals(_InformationsServeur.Database) Then
                            Return CType(ElementBase.Item("IdContactValnenia").InnerText, Integer)
                        End If
                    Next
                End If

            Else
                Return -1
            End If

        Catch ex As Exception
            Return -1
        End Try
    End Function

    Private Sub DemarrerSynchronisation_GMail()
        Try

            ' Runs are refused while the minimum delay has not elapsed. With IdCompteEncours at -1
            ' the form closes without a message; otherwise the user is told first.
            If DateLastSynchroInferieureUneMinute() Then
                If IdCompteEncours = -1 Then
                    Me.Close()
                Else
                    XtraMessageBox.Show("Le délai écoulé depuis la dernière synchronisation est trop court." & vbCrLf & "Veuillez essayer ultérieurement ou diminuer le délai dans vos options.", "Synchronisation Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                End If
                Exit Sub
            End If

            RafraichirAvancement(tEtatAvancement.GMail_Initialisation, -1)
            Dim blnSuccesGmail As Boolean = False

            ' The log is created before connecting so that connection errors can be appended to
            ' it. It is never Nothing after this point.
            StrDernierLogContacts = New StringBuilder("Connexion au compte Gmail : " & LoginGmail & vbCrLf)
            If InitialiserConnexionGmail(LoginGmail, PasswordGmail) = False Then
                RafraichirAvancement(tEtatAvancement.GMail_ErreurConnexion, -1)
                Exit Sub
            End If

            Try
                blnSuccesGmail = SynchroniserContactsAvecGmail()


            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Debut Synchronisation Contact", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally


                ' Blue italic marks a successful run with a log, and red italic a failed run with
                ' a log. Without a log the label is cleared. The Finally applies this even after
                ' the exception message box.
                If blnSuccesGmail = True And Not StrDernierLogContacts Is Nothing Then
                    lblInfosActionContacts.Cursor = Cursors.Hand
                    lblInfosActionContacts.ForeColor = Color.DarkBlue
                    lblInfosActionContacts.Font = New Font(lblInfosActionContacts.Font.FontFamily, lblInfosActionContacts.Font.Size, FontStyle.Italic)
                ElseIf Not StrDernierLogContacts Is Nothing Then
                    lblInfosActionContacts.Cursor = Cursors.Hand
                    lblInfosActionContacts.ForeColor = Color.Red
                    lblInfosActionContacts.Font = New Font(lblInfosActionContacts.Font.FontFamily, lblInfosActionContacts.Font.Size, FontStyle.Italic)
                Else
                    lblInfosActionContacts.Cursor = Cursors.Default
                    lblInfosActionContacts.Text = ""
                    lblInfosActionContacts.Refresh()
                End If
            End Try
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Returns the first IdValnenia property as an integer, or -1 when there is none or its value
    ''' is not an integer.
    ''' </summary>
    Private Function RecupererIdContact(_Contact As Contact) As Integer
        Try
            Dim P As ExtendedProperty
            For Each P In _Contact.ExtendedProperties

                If P.Name = "IdValnenia" Then
                    Return CInt(P.Value)
                End If
            Next
            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Strips the IdValnenia property from every contact of the group, so later runs treat those
    ''' contacts as unpaired.
    ''' </summary>
    Private Function SupprimerContactsEXTENTEDPROPERTIESGmail() As Boolean
        Try

            Dim cq As ContactsQuery

            ' Perform a contact query
            ' Adjust the next line if necessary;
            '  "default" works for the default (primary) Google account
            cq = New ContactsQuery(ContactsQuery.CreateContactsUri("default"))
            cq.Group = IdGroupeValnenia
            Dim Myfeed As Feed(Of Contact) = cr.Get(Of Contact)(cq)

            Dim ListOfContact As List(Of Dst_Contacts.CONTACTRow) = Nothing
            If mOptionsSynchroContactGmail.blnSynchroniserContactsArchives = False Then
                ListOfContact = DirectCast(Dst_Contacts1.CONTACT.Select("Archive IS NULL OR Archive <> 1"), Dst_Contacts.CONTACTRow()).ToList
            Else
                ListOfContact = DirectCast(Dst_Contacts1.CONTACT.Select(), Dst_Contacts.CONTACTRow()).ToList
            End If

            Dim NbTask As Integer = ListOfContact.Count + Myfeed.TotalResults
            RafraichirAvancement(tEtatAvancement.GMail_DemarrageSynchronisation, NbTask)

            Dim ListIdValneniaModifiés As New List(Of String)

            ' Each changed contact costs one cr.Update call. Contacts without IdValnenia are left
            ' untouched.
            For Each currentContact As Contact In Myfeed.Entries
                RafraichirAvancement(tEtatAvancement.Avancement, 1)
                If currentContact.ExtendedProperties.Count > 0 Then
                    For index = 0 To currentContact.ExtendedProperties.Count - 1
                        If currentContact.ExtendedProperties(index).Name = "IdValnenia" Then
                            currentContact.ExtendedProperties.Remove(currentContact.ExtendedProperties(index))
                            cr.Update(currentContact)
                            ' The loop bound was fixed at the original Count, so after Remove the
                            ' indices shift and the loop must stop. Only the first IdValnenia
                            ' property is removed per contact.
                            Exit For
                        End If
                    Next
                End If
            Next
            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "SupprimerContactsEXTENTEDPROPERTIESGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function


    Private Function SynchroniserContactsAvecGmail() As Boolean
        Try
            StrDernierLogContacts.Append("DEBUT de la synchronisation : " & Now & vbCrLf)
            Me.ContactTableAdapter1.Fill(Me.Dst_Contacts1.CONTACT)
            Me.ContacT_INTERLOCUTEURTableAdapter1.Fill(Me.Dst_Contacts1.CONTACT_INTERLOCUTEUR)

            RafraichirAvancement(tEtatAvancement.GMail_RechercheDuGroupe, -1)

            StrDernierLogContacts.Append("Recherche du groupe Valnenia dans Gmail" & vbCrLf)
            CreerGroupeValneniaDansGmail()

            ' A Date that was never set equals Nothing (DateTime.MinValue), which marks a first
            ' run: the group is emptied and rebuilt from Valnenia with no date comparison.
            If DateDerniere_Synchro = Nothing Then

                '##############################################################################################################################
                '##############################################################################################################################
                '###### SCENARIO 1  SUPPRESSION DE GMAIL DE TOUS LES CONTACTS VALNENIA ET INTERLOCUTEURS ET RECREATION A PARTIR D'VALNENIA.####
                '##############################################################################################################################
                '##############################################################################################################################

                StrDernierLogContacts.Append("Création des contacts Valnenia dans Gmail..." & vbCrLf)
                Dim ListOfContact As List(Of Dst_Contacts.CONTACTRow) = Nothing
                If mOptionsSynchroContactGmail.blnSynchroniserContactsArchives = False Then
                    ListOfContact = DirectCast(Dst_Contacts1.CONTACT.Select("Archive IS NULL OR Archive <> 1"), Dst_Contacts.CONTACTRow()).ToList
                Else
                    ListOfContact = DirectCast(Dst_Contacts1.CONTACT.Select(), Dst_Contacts.CONTACTRow()).ToList
                End If


                'La requete de creation contacts
                Dim NbTask As Integer = CalculerNombreContactToDelete() + ListOfContact.Count
                RafraichirAvancement(tEtatAvancement.GMail_TransfertDesContacts, NbTask)
                ' Deleting comes first so the recreated contacts do not sit beside stale copies in
                ' the group.
                SupprimerContactsDuGroupeValnenia()
                RecreerContactValneniaDansGmail(ListOfContact)

                ' This is set only after recreation returned. An exception skips it, so the next
                ' run repeats the full recreation.
                DateDerniere_Synchro = Now
            Else
                '##############################################################################################################################
                '##############################################################################################################################
                '#######################################   SCENARIO 2  SYNCHRONISATION  #######################################################
                '##############################################################################################################################
                '##############################################################################################################################

                ' Ayant recupérer le group valnenia identifant à la synchronis, lancer une requete qui consiste à renvoyer tous les contacts du groupe
                Dim cq As ContactsQuery
                cq = New ContactsQuery(ContactsQuery.CreateContactsUri("default"))
                cq.Group = IdGroupeValnenia
                Dim Myfeed As Feed(Of Contact) = cr.Get(Of Contact)(cq)


                '# L'API a renvoyé au moins un contact gmail 
                '# dans le groupe ValneNia
                '# On va l'analyser et verifer avec la table des contact Valnenia pour voir l'action à réaliser
                Dim ListOfContact As List(Of Dst_Contacts.CONTACTRow) = Nothing
                If mOptionsSynchroContactGmail.blnSynchroniserContactsArchives = False Then
                    ListOfContact = DirectCast(Dst_Contacts1.CONTACT.Select("Archive IS NULL OR Archive <> 1"), Dst_Contacts.CONTACTRow()).ToList
                Else
                    ListOfContact = DirectCast(Dst_Contacts1.CONTACT.Select(), Dst_Contacts.CONTACTRow()).ToList
                End If

                ' Each Gmail entry and each selected row advances the bar by one in the two loops
                ' below.
                Dim NbTask As Integer = ListOfContact.Count + Myfeed.TotalResults
                RafraichirAvancement(tEtatAvancement.GMail_DemarrageSynchronisation, NbTask)

                Dim ListIdValneniaModifiés As New List(Of String)

                For Each currentContact As Contact In Myfeed.Entries
                    RafraichirAvancement(tEtatAvancement.Avancement, 1)

                    StrDernierLogContacts.Append("Traitement du contact Gmail : " & currentContact.Name.FullName & vbCrLf)

                    '#####################################################
                    '# On recherche notre ID du contact ValneNia dans gmail
                    '######################################################
                    If currentContact.ExtendedProperties.Count > 0 Then
                        ' RecupererIdContact returns -1 both when no IdValnenia property exists
                        ' and when its value is not an integer. Both cases lead to a new Valnenia
                        ' contact below.
                        Dim IdContactValnenia As Integer = RecupererIdContact(currentContact)
                        If IdContactValnenia <> -1 Then

                            '# ON RECUPERE  le contact Valnenia dans 
                            Dim R As Dst_Contacts.CONTACTRow = Dst_Contacts1.CONTACT.FindByIdContact(IdContactValnenia)
                            If Not R Is Nothing Then
                                Dim blnDoitTraiterLeContact As Boolean = True

                                ' With the category filter on, a row is handled only when one of
                                ' its categories equals IdCategorieValneniaASynchroniser. Rows
                                ' with no categories are skipped.
                                If BlnFiltreCategorie Then
                                    blnDoitTraiterLeContact = False
                                    If R.IsCategoriesNull = False Then
                                        If R.Categories <> "" Then
                                            ' Categories is a semicolon-separated list such as
                                            ' "#3;#12;". Blank tokens are skipped, "#" is
                                            ' stripped, and 3 and 12 are compared with
                                            ' IdCategorieValneniaASynchroniser. A token that is
                                            ' not a number after stripping makes CInt throw, which
                                            ' ends the whole run in the outer Catch.
                                            Dim ListCategorie() As String = R.Categories.Split(";")
                                            For Each strCat As String In ListCategorie
                                                If strCat.Trim <> "" Then
                                                    If CInt(strCat.Replace("#", "")) = IdCategorieValneniaASynchroniser Then
                                                        blnDoitTraiterLeContact = True
                                                        Exit For
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                End If

                                If blnDoitTraiterLeContact Then
                                    ' Archived rows are skipped unless archives are synchronised,
                                    ' and a null Archive counts as not archived.
                                    If mOptionsSynchroContactGmail.blnSynchroniserContactsArchives = False Then
                                        If R.IsArchiveNull = False Then
                                            If R.Archive = True Then
                                                blnDoitTraiterLeContact = False
                                            End If
                                        End If
                                    End If
                                End If

                                If blnDoitTraiterLeContact Then


                                    '################################
                                    'Contact existant des deux cotés
                                    '# ON VERIFIE SI ON DOIT METTRE A JOUR LE CONTACT VALNENIA OU GMAIL
                                    '##################################################################
                                    ListIdValneniaModifiés.Add(IdContactValnenia)

                                    ' With no modification date on the Valnenia row there is
                                    ' nothing to compare, so the Gmail version always overwrites
                                    ' it.
                                    If R.IsDateModifInfosContactspourSynchroNull = False Then
                                        Dim DateDerniereModificationValnenia As Date = R.DateModifInfosContactspourSynchro
                                        Dim DateDeDernierUpdateGmail As Date = currentContact.Updated
                                        ' Both spans are measured from m_DateDerniere_Synchro.
                                        ' With a last synchronisation at 10:00, a Valnenia change
                                        ' at 10:03 gives 3 minutes and Gmail is updated. Changes
                                        ' dated before the last synchronisation give negative
                                        ' spans and never qualify.
                                        Dim TimeSpanValnenia As TimeSpan = DateDerniereModificationValnenia.Subtract(m_DateDerniere_Synchro)

                                        Dim TimeSpanGmail As TimeSpan = DateDeDernierUpdateGmail.Subtract(m_DateDerniere_Synchro)

                                        'Verifier si modif dans Gmail
                                        If TimeSpanValnenia.Ticks > 0 Then
                                            StrDernierLogContacts.Append("     => MAJ du contact Gmail" & vbCrLf)
                                            MajContactGmail(currentContact, R, False, False)
                                        ElseIf TimeSpanGmail.Ticks > 0 Then
                                            StrDernierLogContacts.Append("     => MAJ du contact Valnenia" & vbCrLf)
                                            MajContactValnenia(currentContact, R, False)
                                            m_NbContactsValneniamodif += 1
                                        Else

                                        End If
                                    Else
                                        'Pas de date de modif... On écrase
                                        StrDernierLogContacts.Append("     => MAJ du contact Valnenia" & vbCrLf)
                                        MajContactValnenia(currentContact, R, False)
                                        m_NbContactsValneniamodif += 1
                                    End If
                                End If

                            Else
                                'Le contact Valnenia n'existe plus, il a été surement supprimé
                                If mOptionsSynchroContactGmail.blnSupprimerlesContactsValneniaDansGmail Then
                                    ' FindByIdContact searched the whole CONTACT table as filled,
                                    ' archived rows included, so reaching here means no row
                                    ' carries this id.
                                    StrDernierLogContacts.Append("     => SUPPRESSION du contact Gmail" & vbCrLf)
                                    cr.Delete(currentContact)
                                End If
                            End If

                        Else
                            'Contact Gmail sans identifiant Valnenia : création du contact dans Valnenia
                            If mOptionsSynchroContactGmail.blnAjouterlesContactsGmailDansValnenia Then
                                ' CreerContactValnenia returns -1 when nothing was created, and
                                ' then no IdValnenia is stamped. Stamping the new id and saving
                                ' with cr.Update is what lets the next run pair the two contacts
                                ' instead of creating another Valnenia copy.
                                StrDernierLogContacts.Append("     => CREATION du contact dans Valnenia" & vbCrLf)
                                Dim IdNouveauContactValnenia As Integer = CreerContactValnenia(currentContact)
                                If IdNouveauContactValnenia <> -1 Then
                                    ListIdValneniaModifiés.Add(IdNouveauContactValnenia)
                                    Dim eP As New ExtendedProperty(IdNouveauContactValnenia, "IdValnenia")
                                    eP.Name = "IdValnenia"
                                    eP.Value = IdNouveauContactValnenia
                                    currentContact.ExtendedProperties.Add(eP)
                                    cr.Update(currentContact)
                                End If
                            End If

                        End If
                    Else


                        'LE CONTACT N'A JAMAIS ETE SYNCHRONISE
                        'LE CONTACT GMAIL
                        'Dans cet état, contact non encore enregistré sur ValneNia
                        'Chercher la catégorie, si correspond , le créer contact Valnenia
                        ' mettre à jour l'extended Prositeis
                        ' On ne synchronise pas Valnenia => Gmail
                        If mOptionsSynchroContactGmail.blnAjouterlesContactsGmailDansValnenia Then
                            StrDernierLogContacts.Append("     => CREATION du contact dans Valnenia" & vbCrLf)
                            Dim IdNouveauContactValnenia As Integer = CreerContactValnenia(currentContact)
                            If IdNouveauContactValnenia <> -1 Then
                                ListIdValneniaModifiés.Add(IdNouveauContactValnenia)
                                Dim eP As New ExtendedProperty(IdNouveauContactValnenia, "IdValnenia")
                                eP.Name = "IdValnenia"
                                eP.Value = IdNouveauContactValnenia
                                currentContact.ExtendedProperties.Add(eP)
                                cr.Update(currentContact)
                            End If
                        End If

                    End If
                Next

                For Each R As Dst_Contacts.CONTACTRow In ListOfContact
                    RafraichirAvancement(tEtatAvancement.Avancement, 1)

                    '# REGARDER MAINTENANT DANS LE GROUPE VALNENIA LES CONTACT VALNENIA NON ENCORE TRAITE ET CONFERER SI IL CORRESPOND A LA BASE VALNENIA
                    If ListIdValneniaModifiés.Contains(R.IdContact) = False Then
                        ' The same category test as above decides which unseen rows are created in
                        ' Gmail. While the filter is on, rows without categories are never
                        ' created.
                        If BlnFiltreCategorie Then
                            If R.IsCategoriesNull = False Then
                                If R.Categories <> "" Then
                                    Dim ListCategorie() As String = R.Categories.Split(";")
                                    Dim BlnASynchroniser As Boolean = False
                                    For Each strCat As String In ListCategorie
                                        If strCat.Trim <> "" Then
                                            If CInt(strCat.Replace("#", "")) = IdCategorieValneniaASynchroniser Then
                                                BlnASynchroniser = True
                                                Exit For
                                            End If
                                        End If
                                    Next
                                    If BlnASynchroniser Then
                                        CreerContactGmail(R)
                                        If R.IsAffiche_CommeNull Then
                                            StrDernierLogContacts.Append("CREATION du contact Gmail :(sans titre)" & vbNewLine)
                                        Else
                                            StrDernierLogContacts.Append("CREATION du contact Gmail :" & R.Affiche_Comme & vbNewLine)

                                        End If

                                    End If
                                End If
                            End If
                        Else
                            CreerContactGmail(R)
                            If R.IsAffiche_CommeNull Then
                                StrDernierLogContacts.Append("CREATION du contact Gmail :(sans titre)" & vbNewLine)
                            Else
                                StrDernierLogContacts.Append("CREATION du contact Gmail :" & R.Affiche_Comme & vbNewLine)

                            End If
                        End If
                    End If
                Next

                RafraichirAvancement(tEtatAvancement.Fin, -1)
                '# Mmaj de la table contact et contact_interlocuteur (AJOUT IDGMAIL) 
                Me.ContactTableAdapter1.Update(Me.Dst_Contacts1.CONTACT)

                If mOptionsSynchroContactGmail.blnSynchroniserInterlocuteurs Then
                    Me.ContacT_INTERLOCUTEURTableAdapter1.Update(Me.Dst_Contacts1.CONTACT_INTERLOCUTEUR)
                End If
                ' The date is advanced only after both table saves. Any exception above leaves the
                ' previous date, so the next run compares against the old reference again.
                DateDerniere_Synchro = Now
                StrDernierLogContacts.Append("FIN de la synchronisation : " & Now & vbCrLf)


            End If
            ' The flag is set outside this method. When it is set, the changes are still saved but
            ' the run reports failure, which colours the log label red.
            If m_bln_Au_moins_une_Erreur_Bloquante = True Then
                RafraichirAvancement(tEtatAvancement.FinAvecErreur, -1)
                Return False
            Else
                RafraichirAvancement(tEtatAvancement.Fin, -1)
                Return True
            End If
        Catch ex As Exception
            ' Any exception from either scenario lands here. The log keeps the message and the run
            ' date is not advanced.
            StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbNewLine)
            XtraMessageBox.Show(ex.Message, "SynchroniserContactsAvecGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            RafraichirAvancement(tEtatAvancement.FinAvecErreur, -1)
            Return False
        End Try
    End Function

    Private Function InitialiserConnexionGmail(StrLogin As String, StrPassWord As String) As Boolean
        Try

            'VOICI L'AUTHENTIFICATION POUR PEOPLE API CALENDAR API
            ' SI MODIFICATION DES SCOPES, EFFACER LE FICHIER TOKEN crée dans MY DOCUMENTS  .Credentials/Valnenia.json

            'https://developers.google.com/admin-sdk/directory/v1/guides/manage-groups
            'PEUT ETRE LA SOLUTION POUR GERER LES PERMISSIONS ET CREER EN MODE ADMIN DES CONTACTS RATTACHES A UN UNIQUE ADRESSE GOOGLE
            'https://developers.google.com/admin-sdk/directory/v1/reference/members/insert
            Dim credential As UserCredential

            ' The secrets file is opened relative to the current working directory. If it is
            ' absent, FileMode.Open throws and the general Catch reports it.
            Using stream As New FileStream("client_secret.json", FileMode.Open, FileAccess.Read)
                Dim credPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
                credPath = Path.Combine(credPath, ".credentials/Valnenia.json")

                ' .Result blocks the calling thread until the user completes the browser consent
                ' or the token is read back from the store. Exceptions from it arrive wrapped in
                ' AggregateException and reach the general Catch. The key "user" names the stored
                ' token, and True makes FileDataStore treat credPath as a full path.
                credential = GoogleWebAuthorizationBroker.AuthorizeAsync(GoogleClientSecrets.Load(stream).Secrets, Scopes, "user", CancellationToken.None, New FileDataStore(credPath, True)).Result
            End Using

            ' Create the service.
            service = New PeopleService(New BaseClientService.Initializer() With {.HttpClientInitializer = credential, .ApplicationName = ApplicationName})
            rs = New RequestSettings(ApplicationName, StrLogin, StrPassWord)
            cr = New ContactsRequest(rs)

            Return True

        Catch ex As InvalidCredentialsException
            StrDernierLogContacts.Append("<!> ERREUR : " & "Erreur de connexion à votre compte gmail : " & ex.Message & vbNewLine)
            XtraMessageBox.Show("Erreur de connexion à votre compte gmail : " & ex.Message, "InitialiserConnexionGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbNewLine)
            XtraMessageBox.Show(ex.Message, "InitialiserConnexionGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
End Class
