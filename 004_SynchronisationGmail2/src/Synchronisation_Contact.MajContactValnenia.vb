' Copies one Google contact into a local CONTACT row, either a new row (blncasnouveau) or an
' existing one being refreshed. Name, mails, phones, postal addresses, the first organization,
' notes and the photo go to fixed columns. Labelled mails and phones with no standard kind become
' CONTACT_INTERLOCUTEUR rows in Dst_Contacts1 when the options allow it. Secondary slots are
' filled only while empty, so for existing contacts the clearing step must run before the loops.
' mOptionsSynchroContactGmail.ChargerPhotoDansValnenia is read twice, first to clear the image and
' then to decide on a download; errors are logged and shown, not rethrown.
Option Strict Off
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Net
Imports DevExpress.XtraScheduler
Imports System.Data.OleDb
Imports System.Data
Imports Google.GData.Calendar
Imports Google.GData.Extensions
Imports System.Drawing.Imaging
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Calendar.v3
Imports Google.GData.Contacts
Imports Google.Contacts
Imports Google.GData.Client

Partial Public Class Synchronisation_Contact
    Inherits XtraForm

#Region "NOUVELLE GESTION VALNENIA/GMAIL CONTACTS"
    ''' <summary>
    ''' NewContactRow is changed in place and nothing here adds it to a table. When blncasnouveau is
    ''' True the row has no usable IdContact yet, so interlocutor rows created for it get IdContact
    ''' -1.
    ''' </summary>
    Private Sub MajContactValnenia(ByVal ocontact As Google.Contacts.Contact, ByVal NewContactRow As Dst_Contacts.CONTACTRow, ByVal blncasnouveau As Boolean)
        Try
            With NewContactRow
                If ocontact.Name IsNot Nothing AndAlso ocontact.Name.FullName IsNot Nothing Then
                    ' FullName is preferred; the entry Title is used when Name or FullName is
                    ' missing.
                    .Affiche_Comme = ocontact.Name.FullName
                Else
                    .Affiche_Comme = ocontact.Title
                End If
                '''''''''' PHOTO
                Select Case mOptionsSynchroContactGmail.ChargerPhotoDansValnenia
                    Case tOptionsTransfertImage.Jamais
                    Case tOptionsTransfertImage.SeulementSiVide
                    Case tOptionsTransfertImage.Toujours
                        ' Only Toujours clears the stored image before anything else. Under that
                        ' option, an absent or failed download later leaves the row with no image.
                        ' The other options keep the current image until the second photo block
                        ' decides.
                        .SetImageNull()
                End Select
                ' A new contact is put in the synchronised category only, replacing any categories
                ' already set. Example: id 12 gives "#12#;".
                If (blncasnouveau And BlnFiltreCategorie) Then .Categories = "#" & IdCategorieValneniaASynchroniser & "#;" 'on met forcément dans cette catégorie si ça vient de gmail
                If (blncasnouveau) Then .Archive = False
                '''' NOM
                Dim Tnom As tNomComplet = Retrouver_Nom_Complet(ocontact.Name.FullName)
                ' Each name part is written only when non-empty; otherwise the column is set to
                ' DBNull, so a part that is gone in Gmail is also cleared here.
                If Tnom.str_Titre IsNot Nothing AndAlso Tnom.str_Titre <> "" Then .Titre = Tnom.str_Titre Else .SetTitreNull()
                If Tnom.str_Nom IsNot Nothing AndAlso Tnom.str_Nom <> "" Then .Nom = Tnom.str_Nom Else .SetNomNull()
                If Tnom.str_Prenom IsNot Nothing AndAlso Tnom.str_Prenom <> "" Then .Prenom = Tnom.str_Prenom Else .SetPrenomNull()
                '''''' MAILS
                ' Comme MajContactGmail vide les listes de Gmail avant de les remplir, un contact existant
                ' reprend les téléphones et les mails secondaires de Gmail sans garder les anciens.
                If Not blncasnouveau Then
                    ' The fill loops below test IsXxxNull. Without this reset, an existing
                    ' contact's old Mail_2 or Tel_Bureau would block the first slot, and new
                    ' values would land in the second slot or be dropped.
                    For Each strColonne In {"Mail_2", "Mail_3", "Tel_Bureau", "Tel_Bureau_2", "Tel_Domicile", "Tel_Domicile_2", "Tel_Mobile", "Tel_Mobile_2", "Tel_Telecopie", "Tel_Telecopie_2"}
                        .Item(strColonne) = DBNull.Value
                    Next
                End If
                For Each email As EMail In ocontact.Emails
                    ' A non-empty Rel means a standard mail kind. An empty Rel with a non-blank
                    ' Label is read as a named interlocutor.
                    If email.Rel <> "" Then
                        If email.Primary Then
                            .Mail_1 = email.Address
                        Else 'SECONDAIRES
                            ' Secondary mails fill Mail_2, then Mail_3; any further one is
                            ' dropped. Example: secondaries a, b, c give Mail_2=a, Mail_3=b, and c
                            ' is lost.
                            If .IsMail_2Null Then .Mail_2 = email.Address Else If .IsMail_3Null Then .Mail_3 = email.Address
                        End If
                    Else
                        If email.Label.Trim <> "" Then 'interlocuteurs
                            If (mOptionsSynchroContactGmail.blnSynchroniserInterlocuteurs = True) Then
                                ' For a new contact, each labelled mail creates a row without any
                                ' lookup. That row has IdContact -1, which is the id the phone
                                ' loop below searches for a new contact, so a phone with the same
                                ' label updates this row.
                                If blncasnouveau Then
                                    Dim NewInterRow As Dst_Contacts.CONTACT_INTERLOCUTEURRow = Dst_Contacts1.CONTACT_INTERLOCUTEUR.NewCONTACT_INTERLOCUTEURRow
                                    NewInterRow.Libelle = email.Label
                                    NewInterRow.Mail = email.Address
                                    NewInterRow.IdContact = -1
                                    Dst_Contacts1.CONTACT_INTERLOCUTEUR.Rows.Add(NewInterRow)
                                Else
                                    ' Labels are matched case-insensitively, e.g. "Comptable"
                                    ' matches "COMPTABLE". The first match gets the new mail and
                                    ' GoTo FinInter skips the creation below.
                                    Dim Trows() As Dst_Contacts.CONTACT_INTERLOCUTEURRow = Dst_Contacts1.CONTACT_INTERLOCUTEUR.Select("IdContact = " & NewContactRow.IdContact)
                                    For i = 0 To Trows.GetLength(0) - 1
                                        If Trows(i).Libelle.ToUpper = email.Label.ToUpper Then
                                            'on met le mail à jour
                                            Trows(i).Mail = email.Address
                                            GoTo FinInter
                                        End If
                                    Next
                                    'on n'a pas trouvé l'interlocuteur à mettre à jour, on le crée
                                    Dim NewInterRow As Dst_Contacts.CONTACT_INTERLOCUTEURRow = Dst_Contacts1.CONTACT_INTERLOCUTEUR.NewCONTACT_INTERLOCUTEURRow
                                    NewInterRow.Libelle = email.Label
                                    NewInterRow.Mail = email.Address
                                    ' No interlocutor of this contact had the label, so a row
                                    ' linked to the contact's existing IdContact is added.
                                    NewInterRow.IdContact = NewContactRow.IdContact
                                    Dst_Contacts1.CONTACT_INTERLOCUTEUR.Rows.Add(NewInterRow)
                                End If
                            End If
                        End If
                    End If
' The label sits at the end of the loop body, so the jump moves on to the next mail.
FinInter:
                Next
                '''''''''''''''''''''' TELEPHONES '''''''''''''''''''''''''''''
                For Each pn As PhoneNumber In ocontact.Phonenumbers
                    ' Work and Home are tested before the Rel strings, so the first matching
                    ' branch wins. Further numbers of one kind overwrite the second slot. Example:
                    ' work numbers w1, w2, w3 give Tel_Bureau=w1 and Tel_Bureau_2=w3.
                    If pn.Work Then
                        If .IsTel_BureauNull Then
                            .Tel_Bureau = pn.Value
                        Else
                            .Tel_Bureau_2 = pn.Value
                        End If
                    ElseIf pn.Home Then
                        If .IsTel_DomicileNull Then
                            .Tel_Domicile = pn.Value
                        Else
                            .Tel_Domicile_2 = pn.Value
                        End If
                    ElseIf pn.Rel = "http://schemas.google.com/g/2005#work_fax" Then
                        If .IsTel_TelecopieNull Then
                            .Tel_Telecopie = pn.Value
                        End If
                    ElseIf pn.Rel = "http://schemas.google.com/g/2005#fax" Then
                        If .IsTel_TelecopieNull Then
                            .Tel_Telecopie = pn.Value
                        Else
                            .Tel_Telecopie_2 = pn.Value
                        End If
                    ElseIf pn.Rel = "http://schemas.google.com/g/2005#home_fax" Then
                        If .IsTel_Telecopie_2Null Then
                            .Tel_Telecopie_2 = pn.Value
                        End If
                    ElseIf pn.Rel = "http://schemas.google.com/g/2005#mobile" Then
                        If .IsTel_MobileNull Then
                            .Tel_Mobile = pn.Value
                        Else
                            .Tel_Mobile_2 = pn.Value
                        End If
                    ElseIf pn.Label IsNot Nothing Then
                        If pn.Label.Trim <> "" Then
                            If (mOptionsSynchroContactGmail.blnSynchroniserInterlocuteurs = True) Then
                                Dim Tel As String = pn.Value
                                Dim IdContact As Integer = -1
                                ' For a new contact the search keeps IdContact -1, which matches
                                ' rows created from labelled mails earlier in this call.
                                If blncasnouveau = False Then IdContact = NewContactRow.IdContact
                                Dim Trows() As Dst_Contacts.CONTACT_INTERLOCUTEURRow = Dst_Contacts1.CONTACT_INTERLOCUTEUR.Select("IdContact = " & IdContact)

                                For i = 0 To Trows.GetLength(0) - 1
                                    Dim Libtmp As String = pn.Label.ToUpper()
                                    Dim blnmobile As Boolean = False

                                    ' A " (M)" suffix marks a mobile. Example: "Dupont (M)"
                                    ' becomes "DUPONT" with blnmobile True, and a row labelled
                                    ' "dupont" gets TelMobile. A plain "Dupont" sets Telephone
                                    ' instead. The uppercased label also catches "(m)".
                                    If InStr(Libtmp, "(M)", CompareMethod.Binary) <> 0 Then blnmobile = True
                                    Libtmp = Libtmp.Replace(" (M)", "")

                                    If Libtmp = Trows(i).Libelle.ToUpper Then
                                        If blnmobile Then
                                            Trows(i).TelMobile = Tel
                                        Else
                                            Trows(i).Telephone = Tel
                                        End If
                                        ' Jumps to the end of the phone loop body, skipping the
                                        ' creation of a new interlocutor.
                                        GoTo finTele_interlocuteur
                                    End If
                                Next
                                'si on arrive là, c'est qu'on n'a pas le correspondant, on le créé
                                Dim NewInterRow As Dst_Contacts.CONTACT_INTERLOCUTEURRow = Dst_Contacts1.CONTACT_INTERLOCUTEUR.NewCONTACT_INTERLOCUTEURRow
                                ' Created as the lookup above reads it: without the mobile marker.
                                NewInterRow.Libelle = Replace(pn.Label, " (M)", "", Compare:=CompareMethod.Text)
                                ' CompareMethod.Text finds "(m)" in any case, matching how the
                                ' lookup above reads the label.
                                If InStr(pn.Label, "(M)", CompareMethod.Text) <> 0 Then NewInterRow.TelMobile = Tel Else NewInterRow.Telephone = Tel
                                NewInterRow.IdContact = IdContact
                                Dst_Contacts1.CONTACT_INTERLOCUTEUR.Rows.Add(NewInterRow)
                            End If
                        End If
                    End If

finTele_interlocuteur:
                Next
                '''''''''''''''''''''' ADRESSES '''''''''''''''''''''''''''''
                Dim Boo_Pro, Boo_Perso, Boo_Autre As Boolean
                Boo_Pro = False
                Boo_Perso = False
                Boo_Autre = False
                ' Only the first address of each kind is used; the Boo_ flags ignore later ones of
                ' the same kind. Blank street, postcode or city parts leave the existing column
                ' values untouched.
                For Each st As StructuredPostalAddress In ocontact.PostalAddresses
                    If st.Rel = "http://schemas.google.com/g/2005#work" Then
                        If Boo_Pro = False Then
                            Dim Tmp_Rue, Tmp_CP, Tmp_Ville As String
                            Tmp_Rue = st.Street
                            Tmp_CP = st.Postcode
                            Tmp_Ville = st.City
                            If (Tmp_Rue IsNot Nothing AndAlso Tmp_Rue.Trim <> "") Then .Rue_Bureau = Tmp_Rue
                            If (Tmp_CP IsNot Nothing AndAlso Tmp_CP.Trim <> "") Then .CP_Bureau = Tmp_CP
                            If (Tmp_Ville IsNot Nothing AndAlso Tmp_Ville.Trim <> "") Then .Ville_Bureau = Tmp_Ville
                            ' The type is set when this address is primary or no type is set yet.
                            ' Example on an empty row: a non-primary home address and then a
                            ' primary work address give Perso, then Pro. On a row whose type is
                            ' already set, non-primary addresses leave it. Or evaluates both
                            ' operands.
                            If st.Primary() Or .IsType_AdressePostaleNull Then .Type_AdressePostale = Synchro_Perso_Public.Type_Adresse_Domicile.Pro
                            Boo_Pro = True
                        End If
                    ElseIf st.Rel = "http://schemas.google.com/g/2005#home" Then
                        If Boo_Perso = False Then
                            Dim Tmp_Rue, Tmp_CP, Tmp_Ville As String
                            Tmp_Rue = st.Street
                            Tmp_CP = st.Postcode
                            Tmp_Ville = st.City
                            If (Tmp_Rue IsNot Nothing AndAlso Tmp_Rue.Trim <> "") Then .Rue_Domicile = Tmp_Rue
                            If (Tmp_CP IsNot Nothing AndAlso Tmp_CP.Trim <> "") Then .CP_Domicile = Tmp_CP
                            If (Tmp_Ville IsNot Nothing AndAlso Tmp_Ville.Trim <> "") Then .Ville_Domicile = Tmp_Ville
                            If st.Primary() Or .IsType_AdressePostaleNull Then .Type_AdressePostale = Synchro_Perso_Public.Type_Adresse_Domicile.Perso
                            Boo_Perso = True
                        End If
                    ElseIf st.Rel = "http://schemas.google.com/g/2005#other" Then
                        If Boo_Autre = False Then
                            Dim Tmp_Rue, Tmp_CP, Tmp_Ville As String
                            Tmp_Rue = st.Street
                            Tmp_CP = st.Postcode
                            Tmp_Ville = st.City
                            If (Tmp_Rue IsNot Nothing AndAlso Tmp_Rue.Trim <> "") Then .Rue_Autre = Tmp_Rue
                            If (Tmp_CP IsNot Nothing AndAlso Tmp_CP.Trim <> "") Then .CP_Autre = Tmp_CP
                            If (Tmp_Ville IsNot Nothing AndAlso Tmp_Ville.Trim <> "") Then .Ville_Autre = Tmp_Ville
                            If st.Primary() Or .IsType_AdressePostaleNull Then .Type_AdressePostale = Synchro_Perso_Public.Type_Adresse_Domicile.Autre
                            Boo_Autre = True
                        End If
                    End If
                Next
                '''''''''' AUTRES CHAMPS
                For Each olog As Google.GData.Extensions.Organization In ocontact.Organizations
                    ' Only the first organization is read (Exit For). A Nothing title or name
                    ' keeps the existing Fonction or Societe.
                    If olog.Title IsNot Nothing Then .Fonction = olog.Title
                    If olog.Name IsNot Nothing Then .Societe = olog.Name
                    Exit For
                Next
                '''' NOTES
                If ocontact.Content IsNot Nothing Then
                    If ocontact.Content.Trim <> "" Then
                        ' The plain-text content goes through RtfTmp, so Notes receives its
                        ' RtfText form. Blank content leaves Notes unchanged.
                        RtfTmp.Text = ocontact.Content
                        .Notes = RtfTmp.RtfText
                    End If
                End If
                '''' PHOTO
                Select Case mOptionsSynchroContactGmail.ChargerPhotoDansValnenia
                    ' Jamais and any unknown value skip the download. SeulementSiVide downloads
                    ' for a new row, or for an existing row without an image. Toujours always
                    ' tries, and the image was already cleared above.
                    Case tOptionsTransfertImage.Jamais
                        GoTo ImageFin
                    Case tOptionsTransfertImage.SeulementSiVide
                        If blncasnouveau Then
                            'on ne teste  pas que l'image existe
                        Else
                            If Not .IsImageNull Then GoTo ImageFin
                        End If
                    Case tOptionsTransfertImage.Toujours
                        '''''' pas de test à faire
                    Case Else
                        GoTo ImageFin
                End Select
                '''' on ne test pas on met directement l'image
                If ocontact.PhotoEtag IsNot Nothing Then
                    Try
                        Dim data As Byte() = Nothing
                        ' The photo is decoded and saved again as JPEG whatever its source format,
                        ' so Image always holds JPEG bytes when set here.
                        Using mStr As Stream = cr.GetPhoto(ocontact), myImage As Image = Image.FromStream(mStr), iStream As New MemoryStream
                            myImage.Save(iStream, ImageFormat.Jpeg)
                            data = New Byte(CType(iStream.Length, Int32) - 1) {}
                            ' Save leaves the stream at its end. Without the rewind, Read would
                            ' copy nothing and the array would stay all zero bytes. The Int32
                            ' casts assume the JPEG fits in an array.
                            iStream.Position = 0
                            iStream.Read(data, 0, CType(iStream.Length, Int32))
                            iStream.Close()
                        End Using
                        .Image = data
                    Catch ex As GDataNotModifiedException
                        ' L'image est déja téléchargé
                        Dim myHttpWebRequest As HttpWebRequest = CType(WebRequest.Create(ocontact.PhotoUri), HttpWebRequest)
                        myHttpWebRequest.Headers.Add("Authorization", "GoogleLogin auth=" & AuthToken)
                        Dim data As Byte() = Nothing
                        Using myHttpWebResponse As HttpWebResponse = CType(myHttpWebRequest.GetResponse(), HttpWebResponse),
                              myResponseStream As Stream = myHttpWebResponse.GetResponseStream(),
                              myImage As Image = Image.FromStream(myResponseStream), iStream As New MemoryStream
                            myImage.Save(iStream, ImageFormat.Jpeg)
                            data = New Byte(CType(iStream.Length, Int32) - 1) {}
                            iStream.Position = 0
                            iStream.Read(data, 0, CType(iStream.Length, Int32))
                            iStream.Close()
                        End Using
                        ' Any other download or decoding error is swallowed, so Image keeps its
                        ' value: cleared under Toujours, otherwise unchanged.
                        .Image = data
                    Catch ex As Exception
                    End Try
                End If
' The label closes the With block, so each GoTo ImageFin ends the method without touching the
' image.
ImageFin:
            End With
        Catch ex As Exception
            ' Columns written before the failure stay on the row. The error is added to the
            ' contacts log and shown to the user, and nothing reaches the caller.
            StrDernierLogContacts.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "MajContactValnenia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
End Class
