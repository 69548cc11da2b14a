' Pushes one local contact row into a Google Contacts entry, updates or inserts that entry, and
' can also upload the row's image as the contact photo. CreerContactGmail starts from an empty
' Contact and passes it to MajContactGmail with the new flag set. MajContactGmail rebuilds the
' emails, phones, addresses, organization, notes, author, IM and optional interlocutor entries,
' then calls the request object cr. AjouterPhotoAuContactGmail re-reads the entry from its edit
' URI before setting the photo. On failure both sync methods wait intTimeout seconds and retry
' once, then let the user retry or cancel, sharing the form's log builder and error flags.
Imports Google.GData.Contacts
Imports Google.GData.Client
Imports Google.GData.Extensions

Partial Public Class Synchronisation_Contact
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Boucle Valnenia Vers Gmail"
    'Nombre de contacts Valnenia modifiées en cours de MAJ dans la boucle
    ''' <summary>
    ''' Mise à jour d'un contact Gmail à partir d'un contact Valnenia
    ''' </summary>
    ''' <param name="_ContactGMail">Contact Gmail à mettre à jour</param>
    ''' <param name="_ContactValnenia">Contact Valnenia correspondant</param>
    ''' <remarks></remarks>
    Private Sub MajContactGmail(ByVal _ContactGMail As Google.Contacts.Contact, ByVal _ContactValnenia As Dst_Contacts.CONTACTRow, ByVal _EstNouveau As Boolean, Optional ByVal _DeuxiemeTentative As Boolean = False)
        ' The flag is reset on entry so that afterwards it describes only this contact; it becomes
        ' True only when the user cancels after a second failure, and each recursive retry resets
        ' it again.
        Me.m_bln_Erreur_Sur_Derniere_Action = False

        Try
            Dim cinters() As Dst_Contacts.CONTACT_INTERLOCUTEURRow
            Dim cinters_liste As List(Of Dst_Contacts.CONTACT_INTERLOCUTEURRow)
            ' Interlocutor rows are filtered with a DataTable.Select expression on the numeric
            ' IdContact; an empty result gives an empty list, and the interlocutor loop below then
            ' adds nothing.
            cinters = Me.Dst_Contacts1.CONTACT_INTERLOCUTEUR.Select("IdContact =" & _ContactValnenia.IdContact)
            cinters_liste = cinters.ToList


            'Recherche de l'ID valnenia
            If _EstNouveau Then
                'IdContact et Groupe
                _ContactGMail.Emails.Clear()
                ' A new entry starts with every collection, the content and the author empty, so
                ' it holds only what this method adds; emails, phones, addresses and organizations
                ' are cleared again below on both paths, so clearing here matters mainly for the
                ' extended properties and group membership that are re-added next.
                _ContactGMail.Organizations.Clear()
                _ContactGMail.Phonenumbers.Clear()
                _ContactGMail.PostalAddresses.Clear()
                _ContactGMail.ExtendedProperties.Clear()
                _ContactGMail.GroupMembership.Clear()
                _ContactGMail.Content = ""
                _ContactGMail.Author = ""

                'Photo
                Select Case Me.mOptionsSynchroContactGmail.ChargerPhotoDansGmail
                    ' On creation Jamais and SeulementSiVide do nothing at this point; the actual
                    ' upload for a new entry happens after the insert near the end of the method.
                    Case tOptionsTransfertImage.Jamais
                    Case tOptionsTransfertImage.SeulementSiVide
                        If _ContactGMail.PhotoEtag Is Nothing Then
                        Else
                            'Pas de photo dans ce contact
                        End If

                    Case tOptionsTransfertImage.Toujours
                        ' The photo is treated as changed when the row's image-modified flag is
                        ' null or True; only an explicit False skips it. The same test is repeated
                        ' in the update path below.
                        If _ContactValnenia.IsBlnImageModifeepourSynchroNull Or (Not _ContactValnenia.IsBlnImageModifeepourSynchroNull AndAlso _ContactValnenia.BlnImageModifeepourSynchro) Then
                            Try

                                ' An existing photo is deleted and the entry is re-read so that
                                ' its ETag matches the server again; any error here is swallowed,
                                ' so a failed delete never stops the rest of the sync.
                                If _ContactGMail.PhotoUri IsNot Nothing Then
                                    cr.Service.Delete(_ContactGMail.PhotoUri, _ContactGMail.PhotoEtag)
                                    _ContactGMail = cr.Retrieve(_ContactGMail)
                                End If
                            Catch ex As Exception

                            End Try

                        End If

                End Select


                ' The IdValnenia property and group membership are added only on creation, so an
                ' update never adds them a second time.
                Dim xt_gmail As New Google.GData.Extensions.ExtendedProperty(_ContactValnenia.IdContact, "IdValnenia")
                ' Name and Value both carry IdContact, so the entry can later be matched back to
                ' its local row through the extended property named IdValnenia.
                xt_gmail.Name = "IdValnenia"
                xt_gmail.Value = _ContactValnenia.IdContact
                _ContactGMail.ExtendedProperties.Add(xt_gmail)

                'Groupe
                Dim gm As Google.GData.Contacts.GroupMembership = New Google.GData.Contacts.GroupMembership
                ' The membership href is the group id held in IdGroupeValnenia, which places the
                ' created contact in that group.
                gm.HRef = Me.IdGroupeValnenia
                _ContactGMail.GroupMembership.Add(gm)

            End If

            ' A null display name becomes the placeholder "(Sans nom)", the same text the failure
            ' prompt uses for nameless contacts.
            If _ContactValnenia.IsAffiche_CommeNull Then
                _ContactGMail.Name.FullName = "(Sans nom)"
            Else
                _ContactGMail.Name.FullName = _ContactValnenia.Affiche_Comme
            End If

            'Emails
            _ContactGMail.Emails.Clear()
            ' IsPrimary lets only the first non-blank mail be primary and then turns False.
            ' Example: Mail_1 blank, Mail_2 and Mail_3 set gives Mail_2 primary and Mail_3 not.
            ' All three mails use the work relation.
            Dim IsPrimary As Boolean = True
            ' Null and whitespace-only values are both skipped, but a kept mail is stored
            ' untrimmed.
            If Not _ContactValnenia.IsMail_1Null AndAlso Not _ContactValnenia.Mail_1.Trim = "" Then
                Dim cm1 As New Google.GData.Extensions.EMail(_ContactValnenia.Mail_1)
                cm1.Primary = IsPrimary
                IsPrimary = False
                cm1.Rel = Google.GData.Extensions.ContactsRelationships.IsWork
                _ContactGMail.Emails.Add(cm1)
            End If
            If Not _ContactValnenia.IsMail_2Null AndAlso Not _ContactValnenia.Mail_2.Trim = "" Then
                Dim cm2 As New Google.GData.Extensions.EMail(_ContactValnenia.Mail_2)
                cm2.Primary = IsPrimary
                IsPrimary = False
                cm2.Rel = Google.GData.Extensions.ContactsRelationships.IsWork
                _ContactGMail.Emails.Add(cm2)
            End If
            If Not _ContactValnenia.IsMail_3Null AndAlso Not _ContactValnenia.Mail_3.Trim = "" Then
                Dim cm3 As New Google.GData.Extensions.EMail(_ContactValnenia.Mail_3)
                cm3.Primary = IsPrimary
                IsPrimary = False
                cm3.Rel = Google.GData.Extensions.ContactsRelationships.IsWork
                _ContactGMail.Emails.Add(cm3)
            End If

            'Numeros de téléphones
            _ContactGMail.Phonenumbers.Clear()
            ' Phones restart the first-wins rule in this fixed order: office, home, mobile, second
            ' office, second home, second mobile, fax, second fax. Example: only Tel_Mobile and
            ' Tel_Telecopie set makes the mobile primary and the fax not.
            IsPrimary = True
            ' The first five numbers are stored untrimmed; the second mobile and both faxes are
            ' trimmed before being stored.
            If Not _ContactValnenia.IsTel_BureauNull AndAlso Not _ContactValnenia.Tel_Bureau.Trim = "" Then
                Dim ct1 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Bureau)
                ct1.Primary = IsPrimary
                IsPrimary = False
                ct1.Rel = Google.GData.Extensions.ContactsRelationships.IsWork
                _ContactGMail.Phonenumbers.Add(ct1)
            End If
            If Not _ContactValnenia.IsTel_DomicileNull AndAlso Not _ContactValnenia.Tel_Domicile.Trim = "" Then
                Dim ct2 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Domicile)
                ct2.Primary = IsPrimary
                IsPrimary = False
                ct2.Rel = Google.GData.Extensions.ContactsRelationships.IsHome
                _ContactGMail.Phonenumbers.Add(ct2)
            End If

            If Not _ContactValnenia.IsTel_MobileNull AndAlso Not _ContactValnenia.Tel_Mobile.Trim = "" Then
                Dim ct3 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Mobile)
                ct3.Primary = IsPrimary
                IsPrimary = False
                ct3.Rel = Google.GData.Extensions.ContactsRelationships.IsMobile
                _ContactGMail.Phonenumbers.Add(ct3)
            End If
            If Not _ContactValnenia.IsTel_Bureau_2Null AndAlso Not _ContactValnenia.Tel_Bureau_2.Trim = "" Then
                Dim ct1 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Bureau_2)
                ct1.Primary = IsPrimary
                IsPrimary = False
                ct1.Rel = Google.GData.Extensions.ContactsRelationships.IsWork
                _ContactGMail.Phonenumbers.Add(ct1)
            End If
            If Not _ContactValnenia.IsTel_Domicile_2Null AndAlso Not _ContactValnenia.Tel_Domicile_2.Trim = "" Then
                Dim ct2 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Domicile_2)
                ct2.Primary = IsPrimary
                IsPrimary = False
                ct2.Rel = Google.GData.Extensions.ContactsRelationships.IsHome
                _ContactGMail.Phonenumbers.Add(ct2)
            End If
            If Not _ContactValnenia.IsTel_Mobile_2Null AndAlso Not _ContactValnenia.Tel_Mobile_2.Trim = "" Then
                Dim ct3 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Mobile_2.Trim)
                ct3.Primary = IsPrimary
                IsPrimary = False
                ct3.Rel = Google.GData.Extensions.ContactsRelationships.IsMobile
                _ContactGMail.Phonenumbers.Add(ct3)
            End If

            ' The first fax uses the fax relation and the second the home fax relation; neither
            ' can be primary if any earlier number was set.
            If Not _ContactValnenia.IsTel_TelecopieNull AndAlso Not _ContactValnenia.Tel_Telecopie.Trim = "" Then
                Dim ctc1 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Telecopie.Trim)
                ctc1.Primary = IsPrimary
                IsPrimary = False
                ctc1.Rel = Google.GData.Extensions.ContactsRelationships.IsFax
                _ContactGMail.Phonenumbers.Add(ctc1)
            End If
            If Not _ContactValnenia.IsTel_Telecopie_2Null AndAlso Not _ContactValnenia.Tel_Telecopie_2.Trim = "" Then
                Dim ctc2 As New Google.GData.Extensions.PhoneNumber(_ContactValnenia.Tel_Telecopie_2.Trim)
                ctc2.Primary = IsPrimary
                IsPrimary = False
                ctc2.Rel = Google.GData.Extensions.ContactsRelationships.IsHomeFax
                _ContactGMail.Phonenumbers.Add(ctc2)
            End If

            _ContactGMail.PostalAddresses.Clear()
            ' Addresses restart the primary flag. When Type_AdressePostale is null, the first
            ' non-blank address in office, home, other order becomes primary; when it is set, only
            ' the address whose number matches can be primary (0 office, 1 home, 2 other).
            IsPrimary = True
            ' The outer test skips the block only when street, postcode and city are all null; the
            ' inner test also skips it when all three are blank after trimming. Example: street "
            ' " with postcode and city null adds no address.
            If Not (_ContactValnenia.IsRue_BureauNull And _ContactValnenia.IsCP_BureauNull And _ContactValnenia.IsVille_BureauNull) Then
                Dim Rue_bureau As String = ""
                Dim CP_bureau As String = ""
                Dim Ville_bureau As String = ""
                If Not _ContactValnenia.IsRue_BureauNull Then Rue_bureau = _ContactValnenia.Rue_Bureau
                If Not _ContactValnenia.IsCP_BureauNull Then CP_bureau = _ContactValnenia.CP_Bureau
                If Not _ContactValnenia.IsVille_BureauNull Then Ville_bureau = _ContactValnenia.Ville_Bureau
                If Not Rue_bureau.Trim = "" Or Not CP_bureau.Trim = "" Or Not Ville_bureau.Trim = "" Then
                    Dim ap1 As New Google.GData.Extensions.StructuredPostalAddress
                    ap1.Street = Rue_bureau
                    ap1.Postcode = CP_bureau
                    ap1.City = Ville_bureau
                    ' Example: type 1 with office and home both filled leaves the office address
                    ' not primary and makes the home address primary below; a type outside 0 to 2
                    ' leaves every address non-primary.
                    If Not _ContactValnenia.IsType_AdressePostaleNull Then
                        If _ContactValnenia.Type_AdressePostale = 0 Then 'Par défaut
                            ap1.Primary = IsPrimary
                            IsPrimary = False
                        End If
                    Else
                        ap1.Primary = IsPrimary
                        IsPrimary = False
                    End If

                    ap1.Rel = Google.GData.Extensions.ContactsRelationships.IsWork
                    _ContactGMail.PostalAddresses.Add(ap1)
                End If
            End If

            ' Home address uses the same null-then-blank checks as the office one, with the home
            ' relation and type 1.
            If Not (_ContactValnenia.IsRue_DomicileNull And _ContactValnenia.IsCP_DomicileNull And _ContactValnenia.IsVille_DomicileNull) Then
                Dim Rue_domicile As String = ""
                Dim CP_domicile As String = ""
                Dim Ville_domicile As String = ""
                If Not _ContactValnenia.IsRue_DomicileNull Then Rue_domicile = _ContactValnenia.Rue_Domicile
                If Not _ContactValnenia.IsCP_DomicileNull Then CP_domicile = _ContactValnenia.CP_Domicile
                If Not _ContactValnenia.IsVille_DomicileNull Then Ville_domicile = _ContactValnenia.Ville_Domicile
                If Not Rue_domicile.Trim = "" Or Not CP_domicile.Trim = "" Or Not Ville_domicile.Trim = "" Then
                    Dim ap2 As New Google.GData.Extensions.StructuredPostalAddress
                    ap2.Street = Rue_domicile
                    ap2.Postcode = CP_domicile
                    ap2.City = Ville_domicile
                    If Not _ContactValnenia.IsType_AdressePostaleNull Then
                        If _ContactValnenia.Type_AdressePostale = 1 Then 'domicile
                            ap2.Primary = IsPrimary
                            IsPrimary = False
                        End If
                    Else
                        ap2.Primary = IsPrimary
                        IsPrimary = False
                    End If
                    ap2.Rel = Google.GData.Extensions.ContactsRelationships.IsHome
                    _ContactGMail.PostalAddresses.Add(ap2)
                End If
            End If
            ' Other address uses the same checks, with the other relation and type 2.
            If Not (_ContactValnenia.IsRue_AutreNull And _ContactValnenia.IsCP_AutreNull And _ContactValnenia.IsVille_AutreNull) Then
                Dim Rue_autre As String = ""
                Dim CP_autre As String = ""
                Dim Ville_autre As String = ""
                If Not _ContactValnenia.IsRue_AutreNull Then Rue_autre = _ContactValnenia.Rue_Autre
                If Not _ContactValnenia.IsCP_AutreNull Then CP_autre = _ContactValnenia.CP_Autre
                If Not _ContactValnenia.IsVille_AutreNull Then Ville_autre = _ContactValnenia.Ville_Autre
                If Not Rue_autre.Trim = "" Or Not CP_autre.Trim = "" Or Not Ville_autre.Trim = "" Then
                    Dim ap3 As New Google.GData.Extensions.StructuredPostalAddress
                    ap3.Street = Rue_autre
                    ap3.Postcode = CP_autre
                    ap3.City = Ville_autre
                    If Not _ContactValnenia.IsType_AdressePostaleNull Then
                        If _ContactValnenia.Type_AdressePostale = 2 Then 'autre
                            ap3.Primary = IsPrimary
                            IsPrimary = False
                        End If
                    Else
                        ap3.Primary = IsPrimary
                        IsPrimary = False
                    End If
                    ap3.Rel = Google.GData.Extensions.ContactsRelationships.IsOther
                    _ContactGMail.PostalAddresses.Add(ap3)
                End If
            End If

            ' At most one organization is written, with the work relation and marked primary,
            ' holding Fonction as title and Societe as name; when both are null the entry has
            ' none. Only null is tested here, not blank text.
            _ContactGMail.Organizations.Clear()
            'Titre
            If Not _ContactValnenia.IsFonctionNull Or Not _ContactValnenia.IsSocieteNull Then
                Dim ContactOrganization As New Google.GData.Extensions.Organization
                ContactOrganization.Rel = Google.GData.Extensions.ContactsRelationships.IsWork
                'Fonction
                If Not _ContactValnenia.IsFonctionNull Then ContactOrganization.Title = _ContactValnenia.Fonction
                'Société
                If Not _ContactValnenia.IsSocieteNull Then ContactOrganization.Name = _ContactValnenia.Societe


                ContactOrganization.Primary = True

                _ContactGMail.Organizations.Add(ContactOrganization)
            End If


            'Info
            If Not _ContactValnenia.IsNotesNull AndAlso Not _ContactValnenia.Notes.Trim = "" Then
                ' Notes are held as RTF; loading them into RtfTmp and reading its Text turns them
                ' into plain text for the entry's content. When notes are null or blank the
                ' content keeps its previous value, which is empty only for new entries.
                Me.RtfTmp.RtfText = _ContactValnenia.Notes
                _ContactGMail.Content = Me.RtfTmp.Text
            End If


            'Auteur
            If Not _ContactValnenia.IsLoginCreateurNull Then _ContactGMail.Author = _ContactValnenia.LoginCreateur


            'Adresse IM
            _ContactGMail.IMs.Clear()
            ' A single IM address with the fixed label "Adresse IM" is added and marked primary;
            ' only a null value is skipped.
            If Not _ContactValnenia.IsAdresse_IMNull Then
                Dim cIM0 As New Google.GData.Extensions.IMAddress
                cIM0.Primary = True
                cIM0.Label = "Adresse IM"
                cIM0.Address = _ContactValnenia.Adresse_IM
                _ContactGMail.IMs.Add(cIM0)
            End If
            IsPrimary = (_ContactGMail.PrimaryEmail Is Nothing)

            'Interlocuteurs
            If Me.mOptionsSynchroContactGmail.blnSynchroniserInterlocuteurs Then
                ' An interlocutor is exported only when its Libelle is non-empty, and that label
                ' is used for its mail and phones, followed by " (M)" for its mobile as the import
                ' reads it. These entries are added after the contact's own ones and are never
                ' primary.
                For Each Interlocuteur As Dst_Contacts.CONTACT_INTERLOCUTEURRow In cinters_liste
                    If Not Interlocuteur.IsLibelleNull AndAlso Not Interlocuteur.Libelle.Trim = "" Then
                        If Not Interlocuteur.IsMailNull AndAlso Not Interlocuteur.Mail.Trim = "" Then
                            Dim ci1 As New Google.GData.Extensions.EMail(Interlocuteur.Mail)

                            ci1.Primary = False
                            ci1.Label = Interlocuteur.Libelle
                            _ContactGMail.Emails.Add(ci1)
                        End If

                        IsPrimary = (_ContactGMail.PrimaryPhonenumber Is Nothing)
                        If Not Interlocuteur.IsTelephoneNull AndAlso Not Interlocuteur.Telephone.Trim = "" Then
                            Dim ci2 As New Google.GData.Extensions.PhoneNumber(Interlocuteur.Telephone.Trim)
                            ci2.Primary = False
                            ci2.Label = Interlocuteur.Libelle
                            _ContactGMail.Phonenumbers.Add(ci2)
                        End If

                        If Not Interlocuteur.IsTelMobileNull AndAlso Not Interlocuteur.TelMobile.Trim = "" Then
                            Dim ci3 As New Google.GData.Extensions.PhoneNumber(Interlocuteur.TelMobile.Trim)
                            ci3.Primary = False
                            ci3.Label = Interlocuteur.Libelle & " (M)"
                            _ContactGMail.Phonenumbers.Add(ci3)
                        End If

                    End If
                Next

            End If

            ' An existing entry is sent with cr.Update first. The photo step runs only when the
            ' row holds image bytes, and it waits intTimeout seconds so the update and the photo
            ' request are spaced apart.
            If Not _EstNouveau Then
                cr.Update(_ContactGMail)
                'Donc si la photo est différente de ce que j'ai

                If Not _ContactValnenia.IsImageNull AndAlso Not _ContactValnenia.Image Is System.DBNull.Value Then
                    'Mail 21/08/2015
                    Threading.Thread.Sleep(Me.mOptionsSynchroContactGmail.intTimeout * 1000)
                    ' With a changed image, Jamais uploads nothing, SeulementSiVide uploads only
                    ' when the updated entry has no photo ETag, and Toujours uploads. A successful
                    ' upload clears the row's image-modified flag.
                    If _ContactValnenia.IsBlnImageModifeepourSynchroNull Or (Not _ContactValnenia.IsBlnImageModifeepourSynchroNull AndAlso _ContactValnenia.BlnImageModifeepourSynchro) Then
                        Select Case Me.mOptionsSynchroContactGmail.ChargerPhotoDansGmail
                            Case tOptionsTransfertImage.Jamais
                            Case tOptionsTransfertImage.SeulementSiVide
                                If _ContactGMail.PhotoEtag Is Nothing Then
                                    AjouterPhotoAuContactGmail(_ContactGMail, _ContactValnenia.Image, _ContactValnenia)
                                Else
                                    'Pas de photo dans ce contact
                                End If

                            Case tOptionsTransfertImage.Toujours
                                If _ContactValnenia.IsBlnImageModifeepourSynchroNull Or (Not _ContactValnenia.IsBlnImageModifeepourSynchroNull AndAlso _ContactValnenia.BlnImageModifeepourSynchro) Then
                                    AjouterPhotoAuContactGmail(_ContactGMail, _ContactValnenia.Image, _ContactValnenia)
                                End If

                        End Select
                    End If

                End If
            Else
                ' A new entry is inserted into the default user's contacts feed. The photo is
                ' attached to the returned entry oPFREntry, because that is the object carrying
                ' the server's edit URI; for a new entry both SeulementSiVide and Toujours upload.
                Dim oPFRUri As New Uri(ContactsQuery.CreateContactsUri("default"))
                Dim oPFREntry As Google.Contacts.Contact = Nothing
                oPFREntry = cr.Insert(oPFRUri, _ContactGMail)
                If Not _ContactValnenia.IsImageNull AndAlso Not _ContactValnenia.Image Is System.DBNull.Value Then
                    Select Case Me.mOptionsSynchroContactGmail.ChargerPhotoDansGmail
                        Case tOptionsTransfertImage.Jamais
                        Case tOptionsTransfertImage.SeulementSiVide
                            AjouterPhotoAuContactGmail(oPFREntry, _ContactValnenia.Image, _ContactValnenia)

                        Case tOptionsTransfertImage.Toujours
                            AjouterPhotoAuContactGmail(oPFREntry, _ContactValnenia.Image, _ContactValnenia)

                    End Select
                End If


            End If


        Catch ex As Exception
            ' A failure anywhere above, including in the request calls, is retried once after
            ' waiting intTimeout seconds. The second-attempt flag makes a second failure go to the
            ' user prompt instead of looping.
            If Not _DeuxiemeTentative Then
                'Mail Du 21/08/2015
                System.Threading.Thread.Sleep(Me.mOptionsSynchroContactGmail.intTimeout * 1000)
                ' The retry rebuilds the same entry from the top; because each collection is
                ' cleared before being filled, entries are not duplicated, and on a new entry the
                ' extended property and group are cleared and added again.
                MajContactGmail(_ContactGMail, _ContactValnenia, _EstNouveau, True)
            Else
                Dim nom As String = ""

                If _ContactValnenia.IsAffiche_CommeNull Then
                    nom = "(Sans nom)"
                Else
                    nom = _ContactValnenia.Affiche_Comme

                End If
                ' Retry calls again without the second-attempt flag, so it gets another automatic
                ' retry before the next prompt. Cancel logs the message and sets both flags: the
                ' last action failed, and at least one blocking error occurred during the run.
                If DevExpress.XtraEditors.XtraMessageBox.Show("La mise à jour du contact Gmail (" & nom & ") a échouée." & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Vous pouvez réésayer (en attendant quelques secondes) ou annuler pour continuer la synchronisation.", "Synchronisation Gmail", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    MajContactGmail(_ContactGMail, _ContactValnenia, _EstNouveau)
                Else
                    'Cancel
                    Me.StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbNewLine)
                    Me.m_bln_Erreur_Sur_Derniere_Action = True
                    Me.m_bln_Au_moins_une_Erreur_Bloquante = True

                End If
            End If
        End Try
    End Sub


#End Region

#Region "Nouveaux contacts valnenia"
    ''' <summary>
    ''' Builds an empty Contact and lets MajContactGmail fill and insert it with the new flag set;
    ''' MajContactGmail already catches its own errors, so this handler only logs and shows what
    ''' escapes it.
    ''' </summary>
    Private Sub CreerContactGmail(ByVal ContactRow As Dst_Contacts.CONTACTRow)
        Try

            'Création d'un contact Gmail vide
            Dim oPFREntry As New Google.Contacts.Contact

            Me.MajContactGmail(oPFREntry, ContactRow, True)
        Catch ex As Exception
            Me.StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbNewLine)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "CreerContactGmail", MessageBoxButtons.OK, MessageBoxIcon.Stop)

        End Try
    End Sub


#End Region

#Region "Fonctions d'ajout de photos"
    Private Sub AjouterPhotoAuContactGmail(ByVal _ContactGMail As Google.Contacts.Contact, ByVal Image() As Byte, ByVal _ContactValnenia As Dst_Contacts.CONTACTRow, Optional ByVal _DeuxiemeEssai As Boolean = False)
        ' The stream wraps the whole byte array. Each call, including each retry, builds its own
        ' stream, and the Finally block closes it on every path.
        Dim myStream As New IO.MemoryStream(Image, 0, Image.Length)
        Try

            ' A request object is built from rs for this call only. Re-reading the entry from its
            ' edit URI gives SetPhoto the server's current version of the contact, including its
            ' ETag.
            Dim cr As New Google.Contacts.ContactsRequest(Me.rs)
            Dim PFRuri As New Uri(_ContactGMail.ContactEntry.EditUri.Content)
            Dim PFRFeed As Google.GData.Client.Feed(Of Google.Contacts.Contact) = cr.Get(Of Google.Contacts.Contact)(PFRuri)
            ' If the stream is no longer readable it is rebuilt from the same bytes before the
            ' upload.
            If Not myStream.CanRead Then myStream = New IO.MemoryStream(Image, 0, Image.Length)
            For Each pfrEntry As Google.Contacts.Contact In PFRFeed.Entries
                cr.SetPhoto(pfrEntry, myStream)
            Next


            ' Setting the flag to False marks this row's image as synced, so later updates with an
            ' explicit False skip the photo until the flag is set again; the row itself is not
            ' saved here.
            _ContactValnenia.BlnImageModifeepourSynchro = False

            ' Counts this row among the local contacts modified during the loop, because its image
            ' flag has just changed.
            Me.m_NbContactsValneniamodif += 1

        Catch ex As Google.GData.Client.CaptchaRequiredException
            ' A captcha challenge opens an account unlock page in the default browser. After the
            ' user confirms, the upload is retried once with the second-attempt flag set.
            Try
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Dim LauncherProcessus As New Process

                Dim ProcessusStartInfo As New ProcessStartInfo("https://accounts.google.com/DisplayUnlockCaptchaV2")
                LauncherProcessus.StartInfo = ProcessusStartInfo
                LauncherProcessus.Start()
                If DevExpress.XtraEditors.XtraMessageBox.Show("Veuillez autoriser le programme a accéder à gmail et cliquez sur Ok", "Connexion Gmail", MessageBoxButtons.OK, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                    AjouterPhotoAuContactGmail(_ContactGMail, Image, _ContactValnenia, True)

                End If
            Catch ex2 As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex2.Message, "Ouvrir Lien gmail", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Finally
                ' The wait cursor is restored whether opening the page or the retry succeeds or
                ' fails.
                Cursor.Current = System.Windows.Forms.Cursors.Default

            End Try

        Catch ex As System.Exception
            ' Any other failure closes the stream, waits intTimeout seconds and retries once; the
            ' retry makes a new stream from the same bytes.
            myStream.Close()
            If Not _DeuxiemeEssai Then
                'Mail Du 21/08/2015
                System.Threading.Thread.Sleep(Me.mOptionsSynchroContactGmail.intTimeout * 1000)
                AjouterPhotoAuContactGmail(_ContactGMail, Image, _ContactValnenia, True)
            Else
                Dim nom As String = ""

                If _ContactValnenia.IsAffiche_CommeNull Then
                    nom = "(Sans nom)"
                Else
                    nom = _ContactValnenia.Affiche_Comme

                End If
                ' After a second failure the user chooses. Retry restarts without the flag, giving
                ' one more automatic retry; Cancel logs an image error and sets both error flags,
                ' as MajContactGmail does.
                If DevExpress.XtraEditors.XtraMessageBox.Show("La mise à jour de l'image du contact Gmail (" & nom & ") a échouée." & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Vous pouvez réésayer (en attendant quelques secondes) ou annuler pour continuer la synchronisation.", "Ajouter photo au contact Gmail", MessageBoxButtons.RetryCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Retry Then
                    AjouterPhotoAuContactGmail(_ContactGMail, Image, _ContactValnenia)
                Else
                    'Cancel
                    Me.StrDernierLogContacts.Append("<!> ERREUR IMAGE: " & ex.Message & vbNewLine)
                    Me.m_bln_Erreur_Sur_Derniere_Action = True
                    Me.m_bln_Au_moins_une_Erreur_Bloquante = True
                End If


            End If
        Finally
            If Not myStream Is Nothing Then myStream.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Creates a synchronisation row for the current LoginGmail account and saves the table at once
    ''' through the table adapter, then returns the new row. On failure it shows the message and
    ''' returns Nothing, so callers must check for Nothing.
    ''' </summary>
    Private Function AjouterCompteDanstableGmail() As Dst_Synchro_Gmail.SYNCHRO_GMAILRow
        Try
            Dim SynchroRow As Dst_Synchro_Gmail.SYNCHRO_GMAILRow = Me.Dst_Synchro_Gmail1.SYNCHRO_GMAIL.NewSYNCHRO_GMAILRow
            SynchroRow.Compte = LoginGmail
            ' The row must be in the table before Update runs, since the adapter inserts only the
            ' rows the table holds as added.
            Me.Dst_Synchro_Gmail1.SYNCHRO_GMAIL.Rows.Add(SynchroRow)
            'Enregistrement de la sélection
            Me.SynchrO_GMAILTableAdapter1.Update(Me.Dst_Synchro_Gmail1.SYNCHRO_GMAIL)

            Return SynchroRow
        Catch ex As System.Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "AjouterCompteDanstableGmail", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Return Nothing
        End Try
    End Function

End Class
