' Copies contacts between Outlook and the Valnenia CONTACT table, in both directions, through
' Redemption contact items. On import, each Outlook field is mapped into a new CONTACT row, with
' nulls handled and lengths cut. Category names become category ids, the row is saved, and then
' the Outlook item is stamped with the row's id in the IdContactValnenia user property. Export
' does the reverse: it creates an item in a chosen folder, copies the non-null columns, turns
' category ids back into names, attaches the picture and writes the same link property. Both
' directions share the form's MesContacts dataset, the StrDernierLogContacts log text and the
' Redemption session, and the folder helpers walk oNS to count contacts or find a folder by path.
' Errors are caught inside each method and turned into 0, -1, False or the default Contacts folder
' instead of being raised.
Imports System.IO
Imports System.Text
Imports DevExpress.XtraEditors
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.People.v1
Imports Google.Apis.People.v1.Data
Imports Google.Apis.Util.Store

Partial Public Class Synchronisation_Contact
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"
#End Region

#Region "Calcul le nombre de contacts dans Outlook"

    ''' <summary>
    ''' Counts contacts recursively. A folder's own Items.Count is added only when its
    ''' AddressBookName is set, and then each subfolder's count is added to it. Example: a counted
    ''' folder with 10 items and two counted subfolders holding 3 and 5 gives 18. If anything throws
    ''' while handling a folder, that call returns 0, so that folder's whole subtree counts as 0
    ''' while its siblings are still added by the parent.
    ''' </summary>
    Private Function CalculerNombreContactOutlook(ByVal DossierParent As Outlook.MAPIFolder) As Integer
        Try
            Dim NbContacts As Integer = 0
            If DossierParent.AddressBookName IsNot Nothing Then
                NbContacts = DossierParent.Items.Count
            End If
            If DossierParent.Folders.Count > 0 Then
                Dim NbCpt As Integer = DossierParent.Folders.Count
                ' The Outlook Folders collection is indexed from 1, so the loop runs from 1 to
                ' Count inclusive.
                For i As Integer = 1 To NbCpt Step 1
                    Dim SousDossier As Outlook.MAPIFolder = DossierParent.Folders(i)
                    NbContacts = NbContacts + CalculerNombreContactOutlook(SousDossier)
                Next
            End If
            CalculerNombreContactOutlook = NbContacts
        Catch ex As Exception
            CalculerNombreContactOutlook = 0
        End Try
    End Function

#End Region

#Region "Ajouter un contact Outlook dans la table Valnenia"

    ''' <summary>
    ''' Builds a CONTACT row from an Outlook contact and links the Outlook item back to it through
    ''' the "IdContactValnenia" user property. Returns the new IdContact. Returns -1 if the contact
    ''' is Nothing, if adding is disabled, or if any step throws.
    ''' </summary>
    Private Function AjouterContactDansValnenia(ByVal _Contact As Redemption.RDOContactItem) As Integer
        Try
            If _Contact Is Nothing Then
                AjouterContactDansValnenia = -1
                Exit Function
            End If
            ' The flag is only read here. When it is False, nothing is added to the table and
            ' nothing is written on the Outlook item.
            If m_bln_PeutAjouterContact = False Then
                AjouterContactDansValnenia = -1
                Exit Function
            End If

            ' The new row stays detached while its fields are filled. It joins CONTACT and the
            ' database only after the mapping, so a throw during mapping leaves CONTACT unchanged,
            ' though any categories already created below stay saved.
            Dim monRow As Dst_Contacts.CONTACTRow = MesContacts.CONTACT.NewCONTACTRow
            With monRow

                ' Every text field below follows the same pattern: Nothing becomes a null (or a
                ' placeholder), and a longer value keeps only its first N characters. N is 255 for
                ' names, mails, streets and the web page, 50 for service, office, function, city,
                ' department and IM, 25 for phones, 10 for the title and 8 for postal codes.
                If _Contact.EntryID Is Nothing Then
                    .SetOutlookIdNull()
                Else
                    If _Contact.EntryID.ToString.Length <= 255 Then
                        .Item("OutlookId") = _Contact.EntryID
                    Else
                        .Item("OutlookId") = _Contact.EntryID.ToString.Substring(0, 255)
                    End If
                End If

                ' Unlike most fields, a missing FileAs or LastName gets the placeholder text
                ' rather than a null, so Affiche_Comme and Nom always hold a value on import.
                If _Contact.FileAs Is Nothing Then
                    .Affiche_Comme = "?(Contact Inconnu)"
                Else
                    If _Contact.FileAs.Length <= 255 Then
                        .Item("Affiche_Comme") = _Contact.FileAs
                    Else
                        .Item("Affiche_Comme") = _Contact.FileAs.Substring(0, 255)
                    End If
                End If

                If _Contact.LastName Is Nothing Then
                    .Item("Nom") = "?(Contact Inconnu)"
                Else
                    If _Contact.LastName.Length <= 255 Then
                        .Item("Nom") = _Contact.LastName
                    Else
                        .Item("Nom") = _Contact.LastName.Substring(0, 255)
                    End If
                End If

                If _Contact.FirstName Is Nothing Then
                    .Item("Prenom") = Nothing
                Else
                    If _Contact.FirstName.Length <= 255 Then
                        .Item("Prenom") = _Contact.FirstName
                    Else
                        .Item("Prenom") = _Contact.FirstName.Substring(0, 255)
                    End If
                End If

                ' The title keeps at most 10 characters; for example, a 12-character title loses
                ' its last 2 characters.
                If _Contact.Title Is Nothing Then
                    .Item("Titre") = DBNull.Value
                Else
                    If _Contact.Title.Length <= 10 Then
                        .Item("Titre") = _Contact.Title
                    Else
                        .Item("Titre") = _Contact.Title.Substring(0, 10)
                    End If
                End If

                If _Contact.Department Is Nothing Then
                    .Item("Service") = DBNull.Value
                Else
                    If _Contact.Department.Length <= 50 Then
                        .Item("Service") = _Contact.Department
                    Else
                        .Item("Service") = _Contact.Department.Substring(0, 50)
                    End If
                End If

                If _Contact.CompanyName Is Nothing Then
                    .Item("Societe") = DBNull.Value
                Else
                    If _Contact.CompanyName.Length <= 255 Then
                        .Item("Societe") = _Contact.CompanyName
                    Else
                        .Item("Societe") = _Contact.CompanyName.Substring(0, 255)
                    End If
                End If

                If _Contact.OfficeLocation Is Nothing Then
                    .Item("Bureau") = DBNull.Value
                Else
                    If _Contact.OfficeLocation.Length <= 50 Then
                        .Item("Bureau") = _Contact.OfficeLocation
                    Else
                        .Item("Bureau") = _Contact.OfficeLocation.Substring(0, 50)
                    End If
                End If


                If _Contact.Profession Is Nothing Then
                    .Item("Fonction") = DBNull.Value
                Else
                    If _Contact.Profession.Length <= 50 Then
                        .Item("Fonction") = _Contact.Profession
                    Else
                        .Item("Fonction") = _Contact.Profession.Substring(0, 50)
                    End If
                End If

                ' All eight phone and fax numbers are cut to 25 characters, so a 30-character
                ' number keeps its first 25.
                If _Contact.HomeTelephoneNumber Is Nothing Then
                    .Item("Tel_Domicile") = DBNull.Value
                Else
                    If _Contact.HomeTelephoneNumber.Length <= 25 Then
                        .Item("Tel_Domicile") = _Contact.HomeTelephoneNumber
                    Else
                        .Item("Tel_Domicile") = _Contact.HomeTelephoneNumber.Substring(0, 25)
                    End If
                End If

                If _Contact.Home2TelephoneNumber Is Nothing Then
                    .Item("Tel_Domicile_2") = DBNull.Value
                Else
                    If _Contact.Home2TelephoneNumber.Length <= 25 Then
                        .Item("Tel_Domicile_2") = _Contact.Home2TelephoneNumber
                    Else
                        .Item("Tel_Domicile_2") = _Contact.Home2TelephoneNumber.Substring(0, 25)
                    End If
                End If

                If _Contact.BusinessTelephoneNumber Is Nothing Then
                    .Item("Tel_Bureau") = DBNull.Value
                Else
                    If _Contact.BusinessTelephoneNumber.Length <= 25 Then
                        .Item("Tel_Bureau") = _Contact.BusinessTelephoneNumber
                    Else
                        .Item("Tel_Bureau") = _Contact.BusinessTelephoneNumber.Substring(0, 25)
                    End If
                End If

                If _Contact.Business2TelephoneNumber Is Nothing Then
                    .Item("Tel_Bureau_2") = DBNull.Value
                Else
                    If _Contact.Business2TelephoneNumber.Length <= 25 Then
                        .Item("Tel_Bureau_2") = _Contact.Business2TelephoneNumber
                    Else
                        .Item("Tel_Bureau_2") = _Contact.Business2TelephoneNumber.Substring(0, 25)
                    End If
                End If

                If _Contact.MobileTelephoneNumber Is Nothing Then
                    .Item("Tel_Mobile") = DBNull.Value
                Else
                    If _Contact.MobileTelephoneNumber.Length <= 25 Then
                        .Item("Tel_Mobile") = _Contact.MobileTelephoneNumber
                    Else
                        .Item("Tel_Mobile") = _Contact.MobileTelephoneNumber.Substring(0, 25)
                    End If
                End If

                If _Contact.BusinessFaxNumber Is Nothing Then
                    .Item("Tel_Telecopie") = DBNull.Value
                Else
                    If _Contact.BusinessFaxNumber.Length <= 25 Then
                        .Item("Tel_Telecopie") = _Contact.BusinessFaxNumber
                    Else
                        .Item("Tel_Telecopie") = _Contact.BusinessFaxNumber.Substring(0, 25)
                    End If
                End If

                If _Contact.OtherFaxNumber Is Nothing Then
                    .Item("Tel_Telecopie_2") = DBNull.Value
                Else
                    If _Contact.OtherFaxNumber.Length <= 25 Then
                        .Item("Tel_Telecopie_2") = _Contact.OtherFaxNumber
                    Else
                        .Item("Tel_Telecopie_2") = _Contact.OtherFaxNumber.Substring(0, 25)
                    End If
                End If

                If _Contact.PrimaryTelephoneNumber Is Nothing Then
                    .Item("Tel_Principal") = DBNull.Value
                Else
                    If _Contact.PrimaryTelephoneNumber.Length <= 25 Then
                        .Item("Tel_Principal") = _Contact.PrimaryTelephoneNumber
                    Else
                        .Item("Tel_Principal") = _Contact.PrimaryTelephoneNumber.Substring(0, 25)
                    End If
                End If

                'Adresse Email 1 de type Email
                If _Contact.Email1Address Is Nothing Then
                    .Item("Mail_1") = DBNull.Value
                Else
                    If _Contact.Email1Address.Length <= 255 Then
                        .Item("Mail_1") = _Contact.Email1Address
                    Else
                        .Item("Mail_1") = _Contact.Email1Address.Substring(0, 255)
                    End If
                End If

                ' Mail_2 and Mail_3 keep the 255-character cut; Mail_1 is handled again just
                ' below.
                If _Contact.Email2Address Is Nothing Then
                    .Item("Mail_2") = DBNull.Value
                Else
                    If _Contact.Email2Address.Length <= 255 Then
                        .Item("Mail_2") = _Contact.Email2Address
                    Else
                        .Item("Mail_2") = _Contact.Email2Address.Substring(0, 255)
                    End If
                End If

                If _Contact.Email3Address Is Nothing Then
                    .Item("Mail_3") = DBNull.Value
                Else
                    If _Contact.Email3Address.Length <= 255 Then
                        .Item("Mail_3") = _Contact.Email3Address
                    Else
                        .Item("Mail_3") = _Contact.Email3Address.Substring(0, 255)
                    End If
                End If


                ' This replaces the Mail_1 value set above. An address of type EX is stored as
                ' null, and any other address is stored in full, or as null when missing. Example:
                ' a 300-character SMTP address reaches the row with all 300 characters, because
                ' this assignment does not apply the cut.
                If _Contact.Email1AddressType = "EX" Then
                    .Item("Mail_1") = DBNull.Value
                Else
                    .Item("Mail_1") = IIf(_Contact.Email1Address Is Nothing, DBNull.Value, _Contact.Email1Address)
                End If

                If _Contact.WebPage Is Nothing Then
                    .Item("PageWeb") = DBNull.Value
                Else
                    If _Contact.WebPage.Length <= 255 Then
                        .Item("PageWeb") = _Contact.WebPage
                    Else
                        .Item("PageWeb") = _Contact.WebPage.Substring(0, 255)
                    End If
                End If

                ' These are fixed codes for the four phone type columns, plus defaults for address
                ' type, mail type and privacy. TypeAdresse and ContactPrive are overwritten
                ' further down when the contact's data calls for it.
                .Item("TypeTel_1") = 0
                .Item("TypeTel_2") = 2
                .Item("TypeTel_3") = 4
                .Item("TypeTel_4") = 6

                .Item("TypeAdresse") = 0
                .Item("TypeMail") = 0
                .Item("ContactPrive") = False
                ' Here LoginCreateur gets the user name wrapped in single quotes after
                ' DoubleQuote. It is assigned again further down with the plain name, and that
                ' later value is the one that gets saved.
                .Item("LoginCreateur") = "'" & DoubleQuote(InformationsOutlook.strUtilisateurEnCours) & "'"

                If _Contact.BusinessAddressStreet Is Nothing Then
                    .Item("Rue_Bureau") = DBNull.Value
                Else
                    If _Contact.BusinessAddressStreet.Length <= 255 Then
                        .Item("Rue_Bureau") = _Contact.BusinessAddressStreet
                    Else
                        .Item("Rue_Bureau") = _Contact.BusinessAddressStreet.Substring(0, 255)
                    End If
                End If

                If _Contact.HomeAddressStreet Is Nothing Then
                    .Item("Rue_Domicile") = DBNull.Value
                Else
                    If _Contact.HomeAddressStreet.Length <= 255 Then
                        .Item("Rue_Domicile") = _Contact.HomeAddressStreet
                    Else
                        .Item("Rue_Domicile") = _Contact.HomeAddressStreet.Substring(0, 255)
                    End If
                End If

                If _Contact.OtherAddressStreet Is Nothing Then
                    .Item("Rue_Autre") = DBNull.Value
                Else
                    If _Contact.OtherAddressStreet.Length <= 255 Then
                        .Item("Rue_Autre") = _Contact.OtherAddressStreet
                    Else
                        .Item("Rue_Autre") = _Contact.OtherAddressStreet.Substring(0, 255)
                    End If
                End If

                ' Postal codes keep 8 characters; for example, "75001 PARIS" (11 characters)
                ' becomes "75001 PA".
                If _Contact.BusinessAddressPostalCode Is Nothing Then
                    .Item("CP_Bureau") = DBNull.Value
                Else
                    If _Contact.BusinessAddressPostalCode.Length <= 8 Then
                        .Item("CP_Bureau") = _Contact.BusinessAddressPostalCode
                    Else
                        .Item("CP_Bureau") = _Contact.BusinessAddressPostalCode.Substring(0, 8)
                    End If
                End If

                If _Contact.HomeAddressPostalCode Is Nothing Then
                    .Item("CP_Domicile") = DBNull.Value
                Else
                    If _Contact.HomeAddressPostalCode.Length <= 8 Then
                        .Item("CP_Domicile") = _Contact.HomeAddressPostalCode
                    Else
                        .Item("CP_Domicile") = _Contact.HomeAddressPostalCode.Substring(0, 8)
                    End If
                End If

                If _Contact.OtherAddressPostalCode Is Nothing Then
                    .Item("CP_Autre") = DBNull.Value
                Else
                    If _Contact.OtherAddressPostalCode.Length <= 8 Then
                        .Item("CP_Autre") = _Contact.OtherAddressPostalCode
                    Else
                        .Item("CP_Autre") = _Contact.OtherAddressPostalCode.Substring(0, 8)
                    End If
                End If

                ' The postal address type is chosen by comparing MailingAddress with the full
                ' business and home address strings. A match with business gives 0 and a match
                ' with home gives 1. Any other value leaves Type_AdressePostale unset and
                ' TypeAdresse at 0. When both match, business wins because it is tested first.
                If _Contact.MailingAddress IsNot Nothing Then
                    If _Contact.MailingAddress = _Contact.BusinessAddress Then
                        .Item("Type_AdressePostale") = 0
                        .Item("TypeAdresse") = 0
                    ElseIf _Contact.MailingAddress = _Contact.HomeAddress Then
                        .Item("Type_AdressePostale") = 1
                        .Item("TypeAdresse") = 1
                    End If
                End If
                ' DateModif takes the local time of the import.
                .Item("DateModif") = Now

                If _Contact.BusinessAddressCity Is Nothing Then
                    .Item("Ville_Bureau") = DBNull.Value
                Else
                    If _Contact.BusinessAddressCity.Length <= 50 Then
                        .Item("Ville_Bureau") = _Contact.BusinessAddressCity
                    Else
                        .Item("Ville_Bureau") = _Contact.BusinessAddressCity.Substring(0, 50)
                    End If
                End If

                If _Contact.HomeAddressCity Is Nothing Then
                    .Item("Ville_Domicile") = DBNull.Value
                Else
                    If _Contact.HomeAddressCity.Length <= 50 Then
                        .Item("Ville_Domicile") = _Contact.HomeAddressCity
                    Else
                        .Item("Ville_Domicile") = _Contact.HomeAddressCity.Substring(0, 50)
                    End If
                End If

                If _Contact.OtherAddressCity Is Nothing Then
                    .Item("Ville_Autre") = DBNull.Value
                Else
                    If _Contact.OtherAddressCity.Length <= 50 Then
                        .Item("Ville_Autre") = _Contact.OtherAddressCity
                    Else
                        .Item("Ville_Autre") = _Contact.OtherAddressCity.Substring(0, 50)
                    End If
                End If

                If _Contact.BusinessAddressState Is Nothing Then
                    .Item("Dept_Bureau") = DBNull.Value
                Else
                    If _Contact.BusinessAddressState.Length <= 50 Then
                        .Item("Dept_Bureau") = _Contact.BusinessAddressState
                    Else
                        .Item("Dept_Bureau") = _Contact.BusinessAddressState.Substring(0, 50)
                    End If
                End If

                If _Contact.HomeAddressState Is Nothing Then
                    .Item("Dept_Domicile") = DBNull.Value
                Else
                    If _Contact.HomeAddressState.Length <= 50 Then
                        .Item("Dept_Domicile") = _Contact.HomeAddressState
                    Else
                        .Item("Dept_Domicile") = _Contact.HomeAddressState.Substring(0, 50)
                    End If
                End If

                If _Contact.OtherAddressState Is Nothing Then
                    .Item("Dept_Autre") = DBNull.Value
                Else
                    If _Contact.OtherAddressState.Length <= 50 Then
                        .Item("Dept_Autre") = _Contact.OtherAddressState
                    Else
                        .Item("Dept_Autre") = _Contact.OtherAddressState.Substring(0, 50)
                    End If
                End If

                If _Contact.IMAddress Is Nothing Then
                    .Item("Adresse_IM") = DBNull.Value
                Else
                    If _Contact.IMAddress.Length <= 50 Then
                        .Item("Adresse_IM") = _Contact.IMAddress
                    Else
                        .Item("Adresse_IM") = _Contact.IMAddress.Substring(0, 50)
                    End If
                End If

                ' Outlook keeps categories as one ';'-separated string. Each name is trimmed,
                ' empty pieces are skipped, and each name is replaced by its CONTACT_CATEGORIES
                ' id. For example, "Client; VIP" becomes "#3#;#8#;" when those names have ids 3
                ' and 8. The export method parses this exact format.
                If _Contact.Categories Is Nothing Then
                    .Item("Categories") = DBNull.Value
                Else
                    Dim arrCategories() As String = _Contact.Categories.Split(";"c)
                    Dim strList As String = ""

                    ' One Random is created per contact with categories and is used only for the
                    ' colours of categories created here.
                    Dim rand As New Random()

                    ' A fresh copy of CONTACT_CATEGORIES is loaded from the database for each
                    ' contact, so categories saved while importing earlier contacts are found here
                    ' by name.
                    Dim MaTable As New Dst_Contacts.CONTACT_CATEGORIESDataTable
                    Dim Adaptateur As New Synchronisation_Gmail2.Dst_ContactsTableAdapters.CONTACT_CATEGORIESTableAdapter
                    Adaptateur.Fill(MaTable)

                    For i As Integer = 0 To arrCategories.GetUpperBound(0) Step 1
                        Dim Valeur As String = arrCategories(i).Trim
                        If Valeur = "" Then Continue For
                        ' The name lookup is a DataTable.Select filter with the name placed
                        ' between single quotes. DoubleQuote is applied to the name before it goes
                        ' into the expression. The match is on the trimmed name.
                        Dim Tb_Lignes As DataRow() = MaTable.Select("Libelle = '" & DoubleQuote(Valeur) & "'")
                        Dim IdCategorie As Integer = 0
                        If Tb_Lignes.Length > 0 Then
                            IdCategorie = Tb_Lignes(0).Item("Id")
                        Else
                            Dim monRow_Categories As Dst_Contacts.CONTACT_CATEGORIESRow = MaTable.NewCONTACT_CATEGORIESRow
                            monRow_Categories.Libelle = Valeur
                            ' A new category gets an opaque random colour. Next(0, 255) returns 0
                            ' to 254, so each channel stays below 255.
                            monRow_Categories.Couleur = Color.FromArgb(255, rand.Next(0, 255), rand.Next(0, 255), rand.Next(0, 255)).ToArgb()
                            MaTable.AddCONTACT_CATEGORIESRow(monRow_Categories)
                            ' The table is saved before Id is read, so the list uses the Id held
                            ' by the row after the adapter's insert. Because the row also stays in
                            ' MaTable, a repeated name later in the same category string matches
                            ' it instead of creating a second row.
                            Adaptateur.Update(MaTable)
                            IdCategorie = monRow_Categories.Id
                        End If
                        ' Each id is wrapped in '#' and followed by ';'. Two categories with ids 3
                        ' and 8 give "#3#;#8#;", with a trailing separator.
                        strList &= "#" & IdCategorie.ToString & "#;"
                    Next
                    .Item("Categories") = strList
                End If

                ' Notes receive the RTF body unchanged, and export writes it back to RTFBody.
                .Item("Notes") = _Contact.RTFBody
                .Item("Archive") = False
                .Item("LoginCreateur") = InformationsOutlook.strUtilisateurEnCours

                ' Confidential, personal and private items all mark the row as private. Normal
                ' sensitivity, and any other value, leaves it public.
                Select Case _Contact.Sensitivity
                    Case Redemption.rdoSensitivity.olConfidential, Redemption.rdoSensitivity.olPersonal,
                        Redemption.rdoSensitivity.olPrivate

                        .Item("ContactPrive") = True
                    Case Else
                        .Item("ContactPrive") = False
                End Select


                ' The picture is read from the attachment named ContactPicture.jpg. It is saved to
                ' the TEMP folder under the contact's EntryID, reloaded, and re-encoded as JPEG
                ' into the byte array stored in Image. Any failure in this block is swallowed, and
                ' the row is saved without a picture.
                If _Contact.HasPicture Then
                    Dim RDOPieces As Redemption.RDOAttachments = _Contact.Attachments
                    Try
                        If RDOPieces.Count >= 1 Then
                            Dim Dossier_Stocker_Image As String = Environment.GetEnvironmentVariable("TEMP")
                            Dim Nom_Fichier_Temporaire As String = System.IO.Path.Combine(Dossier_Stocker_Image, _Contact.EntryID & ".jpg")
                            ' An older file with the same name is deleted first so that SaveAsFile
                            ' writes a fresh copy.
                            If File.Exists(Nom_Fichier_Temporaire) Then File.Delete(Nom_Fichier_Temporaire)
                            RDOPieces("ContactPicture.jpg").SaveAsFile(Nom_Fichier_Temporaire)

                            Dim Donnees As Byte() = Nothing
                            Using ms As New MemoryStream()
                                ' The image is disposed as soon as it is re-encoded into memory.
                                ' Image.FromFile keeps the file open until disposal, so this
                                ' releases the temporary file.
                                Using imgImage As Image = Image.FromFile(Nom_Fichier_Temporaire)
                                    imgImage.Save(ms, Imaging.ImageFormat.Jpeg)
                                End Using
                                ' The array is sized to the stream length. For example, 20,480
                                ' bytes gives indexes 0 to 20,479. The stream is rewound before it
                                ' is read in one call.
                                Donnees = New Byte(ms.Length - 1) {}
                                ms.Position = 0
                                ms.Read(Donnees, 0, ms.Length)
                                ms.Close()
                            End Using
                            .Item("Image") = Donnees
                        End If
                    Catch ex As Exception
                    End Try
                End If

            End With

            ' The row is added to the CONTACT table and saved at once, so that IdContact, read
            ' after this point for the link property and the return value, is the database's.
            MesContacts.CONTACT.Rows.Add(monRow)
            ContactTableAdapter1.Update(monRow)

            'Si le contact outlook ne contient pas de propriété stockant l'id du contact valnenia
            If _Contact.UserProperties("IdContactValnenia") Is Nothing Then
                ' The text property is created only when it is missing. A contact that is already
                ' linked keeps its property, and EcrireIdValnenia receives the existing value
                ' together with the new IdContact. Its result is stored and saved on the Outlook
                ' item.
                _Contact.UserProperties.Add("IdContactValnenia", Redemption.rdoUserPropertyType.olText)
            End If
            _Contact.UserProperties("IdContactValnenia").Value = EcrireIdValnenia(_Contact.UserProperties("IdContactValnenia").Value, monRow.IdContact)
            _Contact.Save()
            ' The log line uses FileAs as Outlook holds it, not the placeholder written to the
            ' row.
            StrDernierLogContacts.Append("Création du contact [" & _Contact.FileAs & "] dans Valnenia." & vbCrLf)

            ' If the Outlook save throws after the database update, the catch returns -1 even
            ' though the CONTACT row is already saved.
            AjouterContactDansValnenia = monRow.IdContact
        Catch ex As Exception
            AjouterContactDansValnenia = -1
        End Try

    End Function

#End Region

#Region "Export d'un contact Valnenia vers Outlook"

    ''' <summary>
    ''' Creates a new Outlook contact in dossierExport from a CONTACT row. Returns True once the
    ''' item is filled and a save has been attempted. Returns False if opening the folder, creating
    ''' the item or copying a field throws, for example on a non-numeric category entry.
    ''' </summary>
    Private Function ExporterContactVersOutlook(ByVal monContact As Dst_Contacts.CONTACTRow, ByVal dossierExport As Outlook.MAPIFolder) As Boolean
        Try
            ' The Outlook folder is reopened through the Redemption session by its FolderPath, so
            ' the new item is built with Redemption objects, just as import reads them.
            Dim Dossier As Redemption.RDOFolder = maSessionRedemption.GetFolderFromPath(dossierExport.FolderPath)
            Dim _Contact As Redemption.RDOContactItem = Dossier.Items.Add("IPM.Contact")
            With monContact
                ' Each column is copied only when it is not null. A null column leaves the
                ' matching property of the new item as it was created.
                If Not .IsAffiche_CommeNull Then _Contact.FileAs = .Affiche_Comme
                If Not .IsNomNull Then _Contact.LastName = .Nom
                If Not .IsPrenomNull Then _Contact.FirstName = .Prenom
                If Not .IsTitreNull Then _Contact.Title = .Titre
                If Not .IsServiceNull Then _Contact.Department = .Service
                If Not .IsSocieteNull Then _Contact.CompanyName = .Societe
                If Not .IsBureauNull Then _Contact.OfficeLocation = .Bureau
                If Not .IsFonctionNull Then _Contact.Profession = .Fonction
                If Not .IsTel_DomicileNull Then _Contact.HomeTelephoneNumber = .Tel_Domicile
                If Not .IsTel_Domicile_2Null Then _Contact.Home2TelephoneNumber = .Tel_Domicile_2
                If Not .IsTel_BureauNull Then _Contact.BusinessTelephoneNumber = .Tel_Bureau
                If Not .IsTel_Bureau_2Null Then _Contact.Business2TelephoneNumber = .Tel_Bureau_2
                If Not .IsTel_MobileNull Then _Contact.MobileTelephoneNumber = .Tel_Mobile
                If Not .IsTel_TelecopieNull Then _Contact.BusinessFaxNumber = .Tel_Telecopie
                If Not .IsTel_Telecopie_2Null Then _Contact.OtherFaxNumber = .Tel_Telecopie_2
                If Not .IsTel_PrincipalNull Then _Contact.PrimaryTelephoneNumber = .Tel_Principal
                If Not .IsMail_1Null Then _Contact.Email1Address = .Mail_1
                If Not .IsMail_2Null Then _Contact.Email2Address = .Mail_2
                If Not .IsMail_3Null Then _Contact.Email3Address = .Mail_3
                If Not .IsPageWebNull Then _Contact.WebPage = .PageWeb
                ' Mail_1 never holds an Exchange address (stored as null), so its type is SMTP.
                If Not .IsMail_1Null Then _Contact.Email1AddressType = "SMTP"
                If Not .IsRue_BureauNull Then _Contact.BusinessAddressStreet = .Rue_Bureau
                If Not .IsRue_DomicileNull Then _Contact.HomeAddressStreet = .Rue_Domicile
                If Not .IsRue_AutreNull Then _Contact.OtherAddressStreet = .Rue_Autre
                If Not .IsCP_BureauNull Then _Contact.BusinessAddressPostalCode = .CP_Bureau
                If Not .IsCP_DomicileNull Then _Contact.HomeAddressPostalCode = .CP_Domicile
                If Not .IsCP_AutreNull Then _Contact.OtherAddressPostalCode = .CP_Autre
                If Not .IsVille_BureauNull Then _Contact.BusinessAddressCity = .Ville_Bureau
                If Not .IsVille_DomicileNull Then _Contact.HomeAddressCity = .Ville_Domicile
                If Not .IsVille_AutreNull Then _Contact.OtherAddressCity = .Ville_Autre
                If Not .IsDept_BureauNull Then _Contact.BusinessAddressState = .Dept_Bureau
                If Not .IsDept_DomicileNull Then _Contact.HomeAddressState = .Dept_Domicile
                If Not .IsDept_AutreNull Then _Contact.OtherAddressState = .Dept_Autre
                If Not .IsAdresse_IMNull Then _Contact.IMAddress = .Adresse_IM
                If Not .IsNotesNull Then _Contact.RTFBody = .Notes

                ' This reverses the import format. For example, "#3#;#8#;" splits into "#3#",
                ' "#8#" and "". Stripping '#' leaves "3", "8" and an empty piece, which is
                ' skipped. Each id is looked up in the dataset's CONTACT_CATEGORIES, ids that are
                ' not found are dropped, and the result is "Client;VIP;". A piece that is not a
                ' number makes CType throw, and the export returns False.
                If Not .IsCategoriesNull Then
                    Dim strListeCategories As String = ""
                    Dim arrCategories() As String = .Categories.Split(";"c)
                    For i As Integer = 0 To arrCategories.GetUpperBound(0) Step 1
                        Dim strCategorie As String = arrCategories(i).Replace("#", "")
                        If strCategorie = "" Then Continue For
                        Dim IdCategorie As Integer = CType(strCategorie, Integer)
                        Dim maLigne As Dst_Contacts.CONTACT_CATEGORIESRow = MesContacts.CONTACT_CATEGORIES.FindById(IdCategorie)
                        If maLigne IsNot Nothing Then
                            strListeCategories &= maLigne.Libelle & ";"
                        End If
                    Next
                    _Contact.Categories = strListeCategories
                End If

                ' The stored bytes are decoded into an image, written to a file under TEMP and
                ' attached with AddPicture. The temporary file is not deleted afterwards.
                If Not .IsImageNull Then
                    Try
                        Dim Dossier_Stocker_Image As String = Environment.GetEnvironmentVariable("TEMP")
                        Dim donnees() As Byte = .Image
                        Using ms As New MemoryStream(donnees)
                            Using returnImage As System.Drawing.Image = Image.FromStream(ms)

                                ' The temp file name is built from FullName with invalid file-name
                                ' characters removed. Spaces are then removed from the file name. For
                                ' example, "Jean Dupont" gives "ImageContactJeanDupont.jpg". A failure
                                ' here shows a message and the export continues without a picture.
                                Dim nomFichier As String = "ImageContact" & _Contact.FullName & ".jpg"
                                For i As Integer = 0 To Path.GetInvalidFileNameChars.Length - 1 Step 1
                                    nomFichier = nomFichier.Replace(Path.GetInvalidFileNameChars(i), "")
                                Next
                                Dim Nom_Fichier_Temporaire As String = System.IO.Path.Combine(Dossier_Stocker_Image, nomFichier.Replace(" ", ""))
                                ' The file name depends on FullName as Outlook computes it from
                                ' the names set above, so two contacts with the same full name
                                ' share the same temporary file.
                                returnImage.Save(Nom_Fichier_Temporaire)
                                _Contact.AddPicture(Nom_Fichier_Temporaire)
                            End Using
                        End Using
                    Catch ex As Exception
                        XtraMessageBox.Show("Un problème a été rencontré, en voici un descriptif : " & vbCrLf & vbCrLf & ex.Message & vbCrLf &
                                            "Impossible d'ajouter l'image.", Me.Name & " [ExporterContactVersOutlook]",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' This writes the same link as the import does: the Outlook item stores the row's
                ' IdContact through EcrireIdValnenia, creating the property first if it is
                ' missing.
                Dim IdContact As Integer = .IdContact
                'Mise à jour des propriétés utilisateurs pour lier le contact Outlook au contact Valnenia
                'Si le contact outlook ne contient pas de propriété stockant l'id du contact valnenia
                If _Contact.UserProperties.Item("IdContactValnenia") Is Nothing Then
                    _Contact.UserProperties.Add("IdContactValnenia", Redemption.rdoUserPropertyType.olText)
                End If
                _Contact.UserProperties.Item("IdContactValnenia").Value = EcrireIdValnenia(_Contact.UserProperties.Item("IdContactValnenia").Value, IdContact)
                ' Save failures are ignored here, so the log line is written and True is returned
                ' even when the item was not saved.
                Try
                    _Contact.Save()
                Catch ex As Exception
                End Try
                StrDernierLogContacts.Append("Création du contact [" & monContact.Affiche_Comme & "] dans Outlook." & vbCrLf)
                ExporterContactVersOutlook = True
            End With
        Catch ex As Exception
            ExporterContactVersOutlook = False
        End Try
    End Function

#End Region

#Region "Cherche un dossier Outlook"

    ''' <summary>
    ''' Looks up a folder by its full FolderPath, searching each store in oNS in turn and stopping
    ''' at the first match. If nothing matches, or the search throws, the default Contacts folder is
    ''' returned. A wrong or stale path therefore leads to the default folder rather than to
    ''' Nothing.
    ''' </summary>
    Private Function ChercherDossierOutlook(ByVal strNomDossier As String) As Outlook.MAPIFolder
        Try
            Dim Dossier As Outlook.MAPIFolder = Nothing
            For Each MonSousDossier As Outlook.MAPIFolder In oNS.Folders
                Dossier = ChercherDossierOutlook(strNomDossier, MonSousDossier)
                If Dossier IsNot Nothing Then Exit For
            Next

            If Dossier Is Nothing Then
                Dossier = oNS.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
            End If
            ChercherDossierOutlook = Dossier
        Catch ex As Exception
            ChercherDossierOutlook = oNS.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
        End Try
    End Function

    ''' <summary>
    ''' A folder matches only when its AddressBookName is set and its FolderPath equals the searched
    ''' text exactly. String.Equals compares ordinally, so case counts. Otherwise, subfolders are
    ''' searched depth first. Nothing means no match in this subtree, and an exception in a folder
    ''' also gives Nothing for that subtree, so the search continues with its siblings.
    ''' </summary>
    Private Function ChercherDossierOutlook(ByVal strNomDossierCherche As String, ByVal _Dossier As Outlook.MAPIFolder) As Outlook.MAPIFolder
        Try
            Dim Dossier As Outlook.MAPIFolder = Nothing
            If _Dossier.AddressBookName IsNot Nothing Then
                ' A folder whose AddressBookName is not set is never returned, even when its path
                ' matches, but its subfolders are still searched.
                If _Dossier.FolderPath.Equals(strNomDossierCherche) Then Return _Dossier
            End If
            For Each MonSousDossier As Outlook.MAPIFolder In _Dossier.Folders
                Dossier = ChercherDossierOutlook(strNomDossierCherche, MonSousDossier)
                If Dossier IsNot Nothing Then Exit For
            Next

            ChercherDossierOutlook = Dossier
        Catch ex As Exception
            ChercherDossierOutlook = Nothing
        End Try
    End Function

#End Region

End Class
