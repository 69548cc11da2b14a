' Synchronises one Outlook contact, read through Redemption, with one Valnenia CONTACT row, and
' picks the direction by comparing the row's DateModif with the Outlook item's
' LastModificationTime. Going from Valnenia to Outlook, non-null columns are copied and category
' ids are turned into labels through the category table supplied by the caller. The picture is
' written through a temporary file, the ModificationOutlook flag is cleared over the shared SQL
' connection, and the item is then saved. Going from Outlook to Valnenia, which only runs when
' m_bln_PeutModifierContact allows it, every field is copied with length cuts and category labels
' become ids, with missing categories inserted into the database. The Valnenia row itself is
' changed in memory only, and both directions append a line to StrDernierLogContacts.
Imports System.IO
Imports System.Text
Imports Google.Apis.Auth.OAuth2
Imports Google.Contacts
Imports Google.GData.Contacts
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraScheduler
Imports System.Drawing.Imaging

Partial Public Class Synchronisation_Contact



#Region "Proprietés"



#End Region


#Region "Méthodes"


#Region "Fonctions outlook"

    ''' <summary>
    ''' Synchronise deux contacts selon leur dernière date de synchronisation.
    ''' </summary>
    ''' <param name="m_ContactOutlook">Contact Outlook</param>
    ''' <param name="m_ContactValnenia">Contact Valnenia</param>
    ''' <returns>True si réussite</returns>
    Private Function SynchroniserContactOutlook(ByVal m_ContactOutlook As Redemption.RDOContactItem, ByVal m_ContactValnenia As Dst_Contacts.CONTACTRow, ByVal maListeCategorie As Dst_Contacts.CONTACT_CATEGORIESDataTable) As Boolean
        ' The whole body sits in one Try. Any exception from Redemption, the typed dataset or the
        ' database ends in the message box at the bottom and a False result, and fields already
        ' assigned on either side are not rolled back.
        Try

            ' Archived Valnenia contacts are skipped unless archive synchronisation is enabled.
            ' Exit Function then returns the default False.
            If Not InformationsOutlook.blnSynchroniserContactsArchives Then
                If Not m_ContactValnenia.IsArchiveNull Then
                    If m_ContactValnenia.Archive = True Then
                        Exit Function
                    End If
                End If
            End If


            Dim blnMajOutlook As Boolean = False
            If m_ContactValnenia.IsDateModifNull Then
                blnMajOutlook = True
            Else
                ' Outlook wins only when its LastModificationTime is strictly later than
                ' DateModif, or when DateModif is null. On an exact tie, Valnenia is pushed to
                ' Outlook. The flag name reads inverted: True here means Valnenia gets updated.
                blnMajOutlook = Date.Compare(m_ContactValnenia.DateModif, m_ContactOutlook.LastModificationTime) < 0
            End If

            ' Worked example: DateModif 10:00 and LastModificationTime 10:05 make Date.Compare
            ' return -1, so blnMajOutlook is True and the Else branch overwrites Valnenia. With
            ' DateModif 10:05 and Outlook 10:00 it returns 1, and this branch overwrites Outlook.
            If Not blnMajOutlook Then 'Mise à jour de Outlook avec les données de Valnenia (compare les dates de modifs)          
                '----------------------------------------------------------------------------

                '------------------
                'INFORMATIONS DIVERSES
                If Not m_ContactValnenia.IsAffiche_CommeNull Then
                    ' In this direction a null Valnenia column leaves the Outlook value unchanged.
                    ' Only the picture and nothing else is cleared on null.
                    m_ContactOutlook.FileAs = m_ContactValnenia.Affiche_Comme
                End If

                ' Each guard only tests the Valnenia column for DBNull. A column holding an empty
                ' string is not null, so it still overwrites the Outlook value with an empty one.
                If Not m_ContactValnenia.IsNomNull Then
                    m_ContactOutlook.LastName = m_ContactValnenia.Nom
                End If

                If Not m_ContactValnenia.IsPrenomNull Then
                    m_ContactOutlook.FirstName = m_ContactValnenia.Prenom
                End If

                If Not m_ContactValnenia.IsTitreNull Then
                    m_ContactOutlook.Title = m_ContactValnenia.Titre
                End If

                If Not m_ContactValnenia.IsServiceNull Then
                    m_ContactOutlook.Department = m_ContactValnenia.Service
                End If

                If Not m_ContactValnenia.IsSocieteNull Then
                    m_ContactOutlook.CompanyName = m_ContactValnenia.Societe
                End If

                If Not m_ContactValnenia.IsBureauNull Then
                    m_ContactOutlook.OfficeLocation = m_ContactValnenia.Bureau
                End If

                ' Fonction is paired with Outlook's Profession, and the reverse branch reads
                ' Profession back into Fonction, so both directions keep the same pairing.
                If Not m_ContactValnenia.IsFonctionNull Then
                    m_ContactOutlook.Profession = m_ContactValnenia.Fonction
                End If

                '----------------------------------------------------------------------------

                '------------------
                'TELEPHONE
                If Not m_ContactValnenia.IsTel_DomicileNull Then
                    ' The telephone columns map one to one: Tel_Telecopie goes to
                    ' BusinessFaxNumber, Tel_Telecopie_2 to OtherFaxNumber and Tel_Principal to
                    ' PrimaryTelephoneNumber. The reverse branch reads the same properties back
                    ' into the same columns.
                    m_ContactOutlook.HomeTelephoneNumber = m_ContactValnenia.Tel_Domicile
                End If

                If Not m_ContactValnenia.IsTel_Domicile_2Null Then
                    m_ContactOutlook.Home2TelephoneNumber = m_ContactValnenia.Tel_Domicile_2
                End If

                If Not m_ContactValnenia.IsTel_BureauNull Then
                    m_ContactOutlook.BusinessTelephoneNumber = m_ContactValnenia.Tel_Bureau
                End If

                If Not m_ContactValnenia.IsTel_Bureau_2Null Then
                    m_ContactOutlook.Business2TelephoneNumber = m_ContactValnenia.Tel_Bureau_2
                End If

                If Not m_ContactValnenia.IsTel_MobileNull Then
                    m_ContactOutlook.MobileTelephoneNumber = m_ContactValnenia.Tel_Mobile
                End If

                If Not m_ContactValnenia.IsTel_TelecopieNull Then
                    m_ContactOutlook.BusinessFaxNumber = m_ContactValnenia.Tel_Telecopie
                End If

                If Not m_ContactValnenia.IsTel_Telecopie_2Null Then
                    m_ContactOutlook.OtherFaxNumber = m_ContactValnenia.Tel_Telecopie_2
                End If

                If Not m_ContactValnenia.IsTel_PrincipalNull Then
                    m_ContactOutlook.PrimaryTelephoneNumber = m_ContactValnenia.Tel_Principal
                End If

                '----------------------------------------------------------------------------

                '------------------
                'EMAILS
                If Not m_ContactValnenia.IsMail_1Null Then
                    ' Mail_1, Mail_2 and Mail_3 keep their slot positions as Email1, Email2 and
                    ' Email3, so an address never moves between slots during a round trip.
                    m_ContactOutlook.Email1Address = m_ContactValnenia.Mail_1
                End If

                If Not m_ContactValnenia.IsMail_2Null Then
                    m_ContactOutlook.Email2Address = m_ContactValnenia.Mail_2
                End If

                If Not m_ContactValnenia.IsMail_3Null Then
                    m_ContactOutlook.Email3Address = m_ContactValnenia.Mail_3
                End If

                '----------------------------------------------------------------------------

                '------------------
                'PAGE WEB
                If Not m_ContactValnenia.IsPageWebNull Then
                    m_ContactOutlook.WebPage = m_ContactValnenia.PageWeb
                End If

                If Not m_ContactValnenia.IsMail_1Null Then
                    ' Mail_1 never holds an Exchange address (stored as null), so its type is SMTP.
                    m_ContactOutlook.Email1AddressType = "SMTP"
                End If

                '----------------------------------------------------------------------------

                '------------------
                'ADDRESSES

                If Not m_ContactValnenia.IsRue_BureauNull Then
                    ' The Bureau, Domicile and Autre column groups map to Outlook's Business, Home
                    ' and Other addresses, and the Dept columns go to the State fields. Only the
                    ' separate street, postal code, city and state parts are written here.
                    m_ContactOutlook.BusinessAddressStreet = m_ContactValnenia.Rue_Bureau
                End If

                If Not m_ContactValnenia.IsRue_DomicileNull Then
                    m_ContactOutlook.HomeAddressStreet = m_ContactValnenia.Rue_Domicile
                End If

                If Not m_ContactValnenia.IsRue_AutreNull Then
                    m_ContactOutlook.OtherAddressStreet = m_ContactValnenia.Rue_Autre
                End If

                If Not m_ContactValnenia.IsCP_BureauNull Then
                    m_ContactOutlook.BusinessAddressPostalCode = m_ContactValnenia.CP_Bureau
                End If

                If Not m_ContactValnenia.IsCP_DomicileNull Then
                    m_ContactOutlook.HomeAddressPostalCode = m_ContactValnenia.CP_Domicile
                End If

                If Not m_ContactValnenia.IsCP_AutreNull Then
                    m_ContactOutlook.OtherAddressPostalCode = m_ContactValnenia.CP_Autre
                End If

                If Not m_ContactValnenia.IsVille_BureauNull Then
                    m_ContactOutlook.BusinessAddressCity = m_ContactValnenia.Ville_Bureau
                End If

                If Not m_ContactValnenia.IsVille_DomicileNull Then
                    m_ContactOutlook.HomeAddressCity = m_ContactValnenia.Ville_Domicile
                End If

                If Not m_ContactValnenia.IsVille_AutreNull Then
                    m_ContactOutlook.OtherAddressCity = m_ContactValnenia.Ville_Autre
                End If

                If Not m_ContactValnenia.IsDept_BureauNull Then
                    m_ContactOutlook.BusinessAddressState = m_ContactValnenia.Dept_Bureau
                End If

                If Not m_ContactValnenia.IsDept_DomicileNull Then
                    m_ContactOutlook.HomeAddressState = m_ContactValnenia.Dept_Domicile
                End If

                If Not m_ContactValnenia.IsDept_AutreNull Then
                    m_ContactOutlook.OtherAddressState = m_ContactValnenia.Dept_Autre
                End If

                '----------------------------------------------------------------------------

                '------------------
                'INFORMATIONS COMPLEMENTAIRES
                If Not m_ContactValnenia.IsAdresse_IMNull Then
                    ' Adresse_IM goes to IMAddress, and the reverse branch cuts it to 50
                    ' characters when reading it back.
                    m_ContactOutlook.IMAddress = m_ContactValnenia.Adresse_IM
                End If

                If Not m_ContactValnenia.IsNotesNull Then
                    ' Notes is assigned to RTFBody, and the reverse branch reads RTFBody back into
                    ' Notes, so after a round trip the column holds the RTF text that Outlook
                    ' returns.
                    m_ContactOutlook.RTFBody = m_ContactValnenia.Notes
                End If

                If Not m_ContactValnenia.IsCategoriesNull Then
                    ' The category labels are rebuilt from scratch, so Outlook categories not
                    ' present in Valnenia are replaced.
                    Dim strListeCategoriesContactOutlook As String = ""

                    ' Valnenia keeps categories as "#id#;" tokens. For example, "#3#;#7#;" splits
                    ' into "#3#", "#7#" and a trailing empty entry. The ids 3 and 7 become
                    ' "Libelle3;Libelle7;", and the empty entry is skipped.
                    Dim TabNomCategorie() As String = m_ContactValnenia.Categories.Split(";")

                    For x = 0 To TabNomCategorie.GetUpperBound(0)
                        Dim strNomCat As String = TabNomCategorie(x)
                        ' Removing every '#' leaves only the digits of the token. For example,
                        ' "#12#" becomes "12", and the trailing empty entry stays empty.
                        strNomCat = strNomCat.Replace("#", "")

                        If Not strNomCat = "" Then
                            Dim drCatLibelle As Dst_Contacts.CONTACT_CATEGORIESRow

                            ' The lookup uses the category table passed in by the caller, not the
                            ' database. A token that is not numeric makes CInt throw, which
                            ' reaches the outer handler and returns False.
                            drCatLibelle = maListeCategorie.FindById(CInt(strNomCat))

                            ' Ids with no matching row are dropped without notice. If no id
                            ' matches, Outlook receives an empty Categories string.
                            If Not drCatLibelle Is Nothing Then
                                strListeCategoriesContactOutlook = strListeCategoriesContactOutlook & drCatLibelle.Libelle & ";"
                            End If
                        End If
                    Next
                    m_ContactOutlook.Categories = strListeCategoriesContactOutlook
                End If

                ' AddPicture takes a file path, so the stored bytes are first decoded with
                ' Image.FromStream and written to disk. Bytes that do not form an image make
                ' FromStream throw into the inner Catch.
                If Not m_ContactValnenia.IsImageNull Then
                    Try
                        ' The temporary folder comes from the TEMP environment variable of the
                        ' running process.
                        Dim strTempFolder As String = Environment.GetEnvironmentVariable("TEMP")
                        Dim tabImage As Byte() = CType(m_ContactValnenia.Image, Byte())
                        Using ms As New MemoryStream(tabImage)
                            Using img As Image = Image.FromStream(ms)
                                Dim FileNameImage As String = m_ContactOutlook.FullName
                                ' Every character that is invalid in a file name is removed from
                                ' FullName, one occurrence at a time. For example, "Dupont / Jean"
                                ' loses the '/' and becomes "Dupont  Jean".
                                For Each c As Char In Path.GetInvalidFileNameChars()
                                    Do While FileNameImage.IndexOf(c) <> -1
                                        FileNameImage = FileNameImage.Remove(FileNameImage.IndexOf(c), 1)
                                    Loop
                                Next

                                ' Spaces are stripped after the prefix and extension are added, so
                                ' "Dupont  Jean" gives "ImageContactDupontJean.jpg" inside TEMP.
                                Dim CheminImageContact As String = Path.Combine(strTempFolder, ("ImageContact" & FileNameImage & ".jpg").Replace(" ", ""))

                                ' The file has to exist before its path is handed to AddPicture.
                                ' The file is left in TEMP after the method ends.
                                img.Save(CheminImageContact)

                                m_ContactOutlook.AddPicture(CheminImageContact)
                            End Using
                        End Using
                    Catch ex As Exception
                        ' Picture errors are shown and then swallowed here, so the SQL flag
                        ' update, Save and the log line still run, and the method can still return
                        ' True.
                        DevExpress.XtraEditors.XtraMessageBox.Show("Un problème a été rencontré, en voici un descriptif : " & vbCrLf & vbCrLf & ex.Message, "Fonctions Outlook [SyncrhoniserContactOutlook]", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    ' Unlike the other fields, a null Image in Valnenia actively removes the
                    ' Outlook picture rather than leaving it as it is.
                    m_ContactOutlook.RemovePicture()
                End If

                ' The shared InformationsOutlook.sqlConnexion is opened only when it is not
                ' already open. The Finally below closes it whenever it is not Closed, so it ends
                ' up closed even if the caller had left it open.
                If Not InformationsOutlook.sqlConnexion.State = ConnectionState.Open Then
                    InformationsOutlook.sqlConnexion.Open()
                End If

                Try
                    ' Clears the ModificationOutlook flag for this contact once Valnenia has been
                    ' pushed to Outlook. Any failure here is ignored and does not stop the Outlook
                    ' save.
                    Dim sqlQ As String = "UPDATE CONTACT SET ModificationOutlook = " & CInt(0) & " WHERE IdContact = @IdContact"

                    Dim sqlComm As New SqlCommand(sqlQ, InformationsOutlook.sqlConnexion)
                    sqlComm.Parameters.AddWithValue("@IdContact", m_ContactValnenia.IdContact)

                    sqlComm.ExecuteNonQuery()

                Catch ex As Exception

                Finally
                    If InformationsOutlook.sqlConnexion.State <> ConnectionState.Closed Then
                        InformationsOutlook.sqlConnexion.Close()
                    End If

                End Try

                ' The Outlook property changes above live only on the item until this Save.
                ' Because Save comes after the SQL update, a failing Save leaves the flag already
                ' at 0 while the outer handler returns False.
                m_ContactOutlook.Save()
                ' The log line uses the Valnenia display name, because that is the side that
                ' supplied the data.
                StrDernierLogContacts.Append("Mise à jour du contact [" & m_ContactValnenia.Affiche_Comme & "] de Valnenia vers Outlook." & vbCrLf)


            Else 'Mise à jour de Valnenia avec les données de Outlook

                ' When the field is False the Valnenia row is left untouched and the result is
                ' False, which is the same value an error returns.
                If m_bln_PeutModifierContact = True Then

                    ' OutlookId is capped at 255 characters. An item without an EntryID stores an
                    ' empty string rather than DBNull.
                    If m_ContactOutlook.EntryID Is Nothing Then
                        m_ContactValnenia.OutlookId = String.Empty
                    Else
                        If m_ContactOutlook.EntryID.ToString.Length > 255 Then
                            m_ContactValnenia.OutlookId = m_ContactOutlook.EntryID.ToString.Substring(0, 255)
                        Else
                            m_ContactValnenia.OutlookId = m_ContactOutlook.EntryID
                        End If
                    End If

                    ' Unlike the fields that follow, Affiche_Comme and Nom never become DBNull. A
                    ' missing Outlook value is stored as the "?(Contact Inconnu)" placeholder
                    ' instead.
                    If m_ContactOutlook.FileAs Is Nothing Then
                        m_ContactValnenia.Affiche_Comme = "?(Contact Inconnu)"
                    Else
                        If m_ContactOutlook.FileAs.Length > 255 Then
                            m_ContactValnenia.Affiche_Comme = m_ContactOutlook.FileAs.Substring(0, 255)
                        Else
                            m_ContactValnenia.Affiche_Comme = m_ContactOutlook.FileAs
                        End If
                    End If

                    If m_ContactOutlook.LastName Is Nothing Then
                        m_ContactValnenia.Nom = "?(Contact Inconnu)"
                    Else
                        If m_ContactOutlook.LastName.Length > 255 Then
                            m_ContactValnenia.Nom = m_ContactOutlook.LastName.Substring(0, 255)
                        Else
                            m_ContactValnenia.Nom = m_ContactOutlook.LastName
                        End If
                    End If

                    ' From here on, an Outlook value of Nothing sets the column to DBNull, so
                    ' empty Outlook fields overwrite Valnenia data. Non-empty values are cut to a
                    ' fixed length (255, 50, 25, 10 or 8 characters) before storing.
                    If m_ContactOutlook.FirstName Is Nothing Then
                        ' The row is set through its indexer by column name so that DBNull.Value
                        ' can be assigned, which the typed string property setters cannot take.
                        m_ContactValnenia("Prenom") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.FirstName.Length > 255 Then
                            m_ContactValnenia("Prenom") = m_ContactOutlook.FirstName.Substring(0, 255)
                        Else
                            m_ContactValnenia("Prenom") = m_ContactOutlook.FirstName
                        End If
                    End If

                    If m_ContactOutlook.Title Is Nothing Then
                        m_ContactValnenia("Titre") = System.DBNull.Value
                    Else
                        ' Titre keeps at most 10 characters. For example, "Monsieur le Professeur"
                        ' is stored as "Monsieur l".
                        If m_ContactOutlook.Title.Length > 10 Then
                            m_ContactValnenia("Titre") = m_ContactOutlook.Title.Substring(0, 10)
                        Else
                            m_ContactValnenia("Titre") = m_ContactOutlook.Title
                        End If
                    End If

                    If m_ContactOutlook.Department Is Nothing Then
                        m_ContactValnenia("Service") = System.DBNull.Value
                    Else
                        ' Service, Bureau and Fonction are limited to 50 characters, while
                        ' Societe, assigned just above, keeps up to 255.
                        If m_ContactOutlook.Department.Length > 50 Then
                            m_ContactValnenia("Service") = m_ContactOutlook.Department.Substring(0, 50)
                        Else
                            m_ContactValnenia("Service") = m_ContactOutlook.Department
                        End If
                    End If

                    If m_ContactOutlook.CompanyName Is Nothing Then
                        m_ContactValnenia("Societe") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.CompanyName.Length > 255 Then
                            m_ContactValnenia("Societe") = m_ContactOutlook.CompanyName.Substring(0, 255)
                        Else
                            m_ContactValnenia("Societe") = m_ContactOutlook.CompanyName
                        End If
                    End If

                    If m_ContactOutlook.OfficeLocation Is Nothing Then
                        m_ContactValnenia("Bureau") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.OfficeLocation.Length > 50 Then
                            m_ContactValnenia("Bureau") = m_ContactOutlook.OfficeLocation.Substring(0, 50)
                        Else
                            m_ContactValnenia("Bureau") = m_ContactOutlook.OfficeLocation
                        End If
                    End If

                    If m_ContactOutlook.Profession Is Nothing Then
                        m_ContactValnenia("Fonction") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.Profession.Length > 50 Then
                            m_ContactValnenia("Fonction") = m_ContactOutlook.Profession.Substring(0, 50)
                        Else
                            m_ContactValnenia("Fonction") = m_ContactOutlook.Profession
                        End If
                    End If

                    If m_ContactOutlook.HomeTelephoneNumber Is Nothing Then
                        m_ContactValnenia("Tel_Domicile") = System.DBNull.Value
                    Else
                        ' All telephone and fax columns keep at most 25 characters, and anything
                        ' after the 25th character is dropped.
                        If m_ContactOutlook.HomeTelephoneNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Domicile") = m_ContactOutlook.HomeTelephoneNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Domicile") = m_ContactOutlook.HomeTelephoneNumber
                        End If
                    End If

                    If m_ContactOutlook.Home2TelephoneNumber Is Nothing Then
                        m_ContactValnenia("Tel_Domicile_2") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.Home2TelephoneNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Domicile_2") = m_ContactOutlook.Home2TelephoneNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Domicile_2") = m_ContactOutlook.Home2TelephoneNumber
                        End If
                    End If

                    If m_ContactOutlook.BusinessTelephoneNumber Is Nothing Then
                        m_ContactValnenia("Tel_Bureau") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.BusinessTelephoneNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Bureau") = m_ContactOutlook.BusinessTelephoneNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Bureau") = m_ContactOutlook.BusinessTelephoneNumber
                        End If
                    End If

                    If m_ContactOutlook.Business2TelephoneNumber Is Nothing Then
                        m_ContactValnenia("Tel_Bureau_2") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.Business2TelephoneNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Bureau_2") = m_ContactOutlook.Business2TelephoneNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Bureau_2") = m_ContactOutlook.Business2TelephoneNumber
                        End If
                    End If

                    If m_ContactOutlook.MobileTelephoneNumber Is Nothing Then
                        m_ContactValnenia("Tel_Mobile") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.MobileTelephoneNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Mobile") = m_ContactOutlook.MobileTelephoneNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Mobile") = m_ContactOutlook.MobileTelephoneNumber
                        End If
                    End If

                    If m_ContactOutlook.BusinessFaxNumber Is Nothing Then
                        m_ContactValnenia("Tel_Telecopie") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.BusinessFaxNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Telecopie") = m_ContactOutlook.BusinessFaxNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Telecopie") = m_ContactOutlook.BusinessFaxNumber
                        End If
                    End If

                    If m_ContactOutlook.OtherFaxNumber Is Nothing Then
                        m_ContactValnenia("Tel_Telecopie_2") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.OtherFaxNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Telecopie_2") = m_ContactOutlook.OtherFaxNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Telecopie_2") = m_ContactOutlook.OtherFaxNumber
                        End If
                    End If

                    If m_ContactOutlook.PrimaryTelephoneNumber Is Nothing Then
                        m_ContactValnenia("Tel_Principal") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.PrimaryTelephoneNumber.Length > 25 Then
                            m_ContactValnenia("Tel_Principal") = m_ContactOutlook.PrimaryTelephoneNumber.Substring(0, 25)
                        Else
                            m_ContactValnenia("Tel_Principal") = m_ContactOutlook.PrimaryTelephoneNumber
                        End If
                    End If

                    If m_ContactOutlook.Email1Address Is Nothing Then
                        m_ContactValnenia("Mail_1") = System.DBNull.Value
                    Else
                        ' Each of the three mail columns keeps up to 255 characters.
                        If m_ContactOutlook.Email1Address.Length > 255 Then
                            m_ContactValnenia("Mail_1") = m_ContactOutlook.Email1Address.Substring(0, 255)
                        Else
                            m_ContactValnenia("Mail_1") = m_ContactOutlook.Email1Address
                        End If
                    End If

                    If m_ContactOutlook.Email2Address Is Nothing Then
                        m_ContactValnenia("Mail_2") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.Email2Address.Length > 255 Then
                            m_ContactValnenia("Mail_2") = m_ContactOutlook.Email2Address.Substring(0, 255)
                        Else
                            m_ContactValnenia("Mail_2") = m_ContactOutlook.Email2Address
                        End If
                    End If

                    If m_ContactOutlook.Email3Address Is Nothing Then
                        m_ContactValnenia("Mail_3") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.Email3Address.Length > 255 Then
                            m_ContactValnenia("Mail_3") = m_ContactOutlook.Email3Address.Substring(0, 255)
                        Else
                            m_ContactValnenia("Mail_3") = m_ContactOutlook.Email3Address
                        End If
                    End If

                    ' An address whose type is "EX" is stored as DBNull. Otherwise the column is
                    ' assigned again straight from Email1Address, or DBNull when that is Nothing,
                    ' and this assignment is the one that remains in the row.
                    If m_ContactOutlook.Email1AddressType = "EX" Then
                        'EXCHANGE
                        m_ContactValnenia("Mail_1") = System.DBNull.Value

                    Else
                        m_ContactValnenia("Mail_1") = IIf(m_ContactOutlook.Email1Address Is Nothing, System.DBNull.Value, m_ContactOutlook.Email1Address)

                    End If


                    If m_ContactOutlook.WebPage Is Nothing Then
                        m_ContactValnenia("PageWeb") = System.DBNull.Value
                    Else
                        ' PageWeb keeps up to 255 characters.
                        If m_ContactOutlook.WebPage.Length > 255 Then
                            m_ContactValnenia("PageWeb") = m_ContactOutlook.WebPage.Substring(0, 255)
                        Else
                            m_ContactValnenia("PageWeb") = m_ContactOutlook.WebPage
                        End If
                    End If

                    If m_ContactOutlook.BusinessAddressStreet Is Nothing Then
                        m_ContactValnenia("Rue_Bureau") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.BusinessAddressStreet.Length > 255 Then
                            m_ContactValnenia("Rue_Bureau") = m_ContactOutlook.BusinessAddressStreet.Substring(0, 255)
                        Else
                            m_ContactValnenia("Rue_Bureau") = m_ContactOutlook.BusinessAddressStreet
                        End If
                    End If

                    If m_ContactOutlook.HomeAddressStreet Is Nothing Then
                        m_ContactValnenia("Rue_Domicile") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.HomeAddressStreet.Length > 255 Then
                            m_ContactValnenia("Rue_Domicile") = m_ContactOutlook.HomeAddressStreet.Substring(0, 255)
                        Else
                            m_ContactValnenia("Rue_Domicile") = m_ContactOutlook.HomeAddressStreet
                        End If
                    End If

                    If m_ContactOutlook.OtherAddressStreet Is Nothing Then
                        m_ContactValnenia("Rue_Autre") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.OtherAddressStreet.Length > 255 Then
                            m_ContactValnenia("Rue_Autre") = m_ContactOutlook.OtherAddressStreet.Substring(0, 255)
                        Else
                            m_ContactValnenia("Rue_Autre") = m_ContactOutlook.OtherAddressStreet
                        End If
                    End If

                    If m_ContactOutlook.BusinessAddressPostalCode Is Nothing Then
                        m_ContactValnenia("CP_Bureau") = System.DBNull.Value
                    Else
                        ' Postal codes keep 8 characters. For example, "75001 CEDEX" is stored as
                        ' "75001 CE".
                        If m_ContactOutlook.BusinessAddressPostalCode.Length > 8 Then
                            m_ContactValnenia("CP_Bureau") = m_ContactOutlook.BusinessAddressPostalCode.Substring(0, 8)
                        Else
                            m_ContactValnenia("CP_Bureau") = m_ContactOutlook.BusinessAddressPostalCode
                        End If
                    End If

                    If m_ContactOutlook.HomeAddressPostalCode Is Nothing Then
                        m_ContactValnenia("CP_Domicile") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.HomeAddressPostalCode.Length > 8 Then
                            m_ContactValnenia("CP_Domicile") = m_ContactOutlook.HomeAddressPostalCode.Substring(0, 8)
                        Else
                            m_ContactValnenia("CP_Domicile") = m_ContactOutlook.HomeAddressPostalCode
                        End If
                    End If

                    If m_ContactOutlook.OtherAddressPostalCode Is Nothing Then
                        m_ContactValnenia("CP_Autre") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.OtherAddressPostalCode.Length > 8 Then
                            m_ContactValnenia("CP_Autre") = m_ContactOutlook.OtherAddressPostalCode.Substring(0, 8)
                        Else
                            m_ContactValnenia("CP_Autre") = m_ContactOutlook.OtherAddressPostalCode
                        End If
                    End If

                    ' The mailing address is compared with the composed business and home address
                    ' strings. A match with business sets both type columns to 0, and a match with
                    ' home sets them to 1. Business is tested first, so when both strings are
                    ' identical the result is 0. A mailing address equal to neither leaves both
                    ' columns as they were.
                    If Not m_ContactOutlook.MailingAddress Is Nothing Then
                        If m_ContactOutlook.MailingAddress = m_ContactOutlook.BusinessAddress Then
                            m_ContactValnenia("Type_AdressePostale") = 0
                            m_ContactValnenia("TypeAdresse") = 0
                        ElseIf m_ContactOutlook.MailingAddress = m_ContactOutlook.HomeAddress Then
                            m_ContactValnenia("Type_AdressePostale") = 1
                            m_ContactValnenia("TypeAdresse") = 1
                        End If

                    End If

                    ' After this stamp, DateModif is no longer earlier than the Outlook
                    ' LastModificationTime that was just read. A later comparison against that
                    ' same timestamp therefore takes the Valnenia-to-Outlook branch.
                    m_ContactValnenia("DateModif") = Now


                    If m_ContactOutlook.BusinessAddressCity Is Nothing Then
                        m_ContactValnenia("Ville_Bureau") = System.DBNull.Value
                    Else
                        ' Ville and Dept columns, for all three address groups, keep up to 50
                        ' characters.
                        If m_ContactOutlook.BusinessAddressCity.Length > 50 Then
                            m_ContactValnenia("Ville_Bureau") = m_ContactOutlook.BusinessAddressCity.Substring(0, 50)
                        Else
                            m_ContactValnenia("Ville_Bureau") = m_ContactOutlook.BusinessAddressCity
                        End If
                    End If

                    If m_ContactOutlook.HomeAddressCity Is Nothing Then
                        m_ContactValnenia("Ville_Domicile") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.HomeAddressCity.Length > 50 Then
                            m_ContactValnenia("Ville_Domicile") = m_ContactOutlook.HomeAddressCity.Substring(0, 50)
                        Else
                            m_ContactValnenia("Ville_Domicile") = m_ContactOutlook.HomeAddressCity
                        End If
                    End If

                    If m_ContactOutlook.OtherAddressCity Is Nothing Then
                        m_ContactValnenia("Ville_Autre") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.OtherAddressCity.Length > 50 Then
                            m_ContactValnenia("Ville_Autre") = m_ContactOutlook.OtherAddressCity.Substring(0, 50)
                        Else
                            m_ContactValnenia("Ville_Autre") = m_ContactOutlook.OtherAddressCity
                        End If
                    End If

                    If m_ContactOutlook.BusinessAddressState Is Nothing Then
                        m_ContactValnenia("Dept_Bureau") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.BusinessAddressState.Length > 50 Then
                            m_ContactValnenia("Dept_Bureau") = m_ContactOutlook.BusinessAddressState.Substring(0, 50)
                        Else
                            m_ContactValnenia("Dept_Bureau") = m_ContactOutlook.BusinessAddressState
                        End If
                    End If

                    If m_ContactOutlook.HomeAddressState Is Nothing Then
                        m_ContactValnenia("Dept_Domicile") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.HomeAddressState.Length > 50 Then
                            m_ContactValnenia("Dept_Domicile") = m_ContactOutlook.HomeAddressState.Substring(0, 50)
                        Else
                            m_ContactValnenia("Dept_Domicile") = m_ContactOutlook.HomeAddressState
                        End If
                    End If

                    If m_ContactOutlook.OtherAddressState Is Nothing Then
                        m_ContactValnenia("Dept_Autre") = System.DBNull.Value
                    Else
                        If m_ContactOutlook.OtherAddressState.Length > 50 Then
                            m_ContactValnenia("Dept_Autre") = m_ContactOutlook.OtherAddressState.Substring(0, 50)
                        Else
                            m_ContactValnenia("Dept_Autre") = m_ContactOutlook.OtherAddressState
                        End If
                    End If

                    '----------------------------------------------------------------------------

                    'INFORMATIONS COMPLEMENTAIRES
                    If m_ContactOutlook.IMAddress Is Nothing Then
                        m_ContactValnenia("Adresse_IM") = System.DBNull.Value
                    Else
                        ' Adresse_IM keeps up to 50 characters.
                        If m_ContactOutlook.IMAddress.Length > 50 Then
                            m_ContactValnenia("Adresse_IM") = m_ContactOutlook.IMAddress.Substring(0, 50)
                        Else
                            m_ContactValnenia("Adresse_IM") = m_ContactOutlook.IMAddress
                        End If
                    End If

                    If m_ContactOutlook.Categories Is Nothing Then
                        m_ContactValnenia("Categories") = System.DBNull.Value
                    Else
                        ' This reverses the format used when pushing to Outlook: each trimmed
                        ' label becomes "#Id#;". For example, "Clients; VIP" becomes "#4#;#9#;"
                        ' when those labels have Ids 4 and 9. The empty entry from a trailing ";"
                        ' is skipped.
                        Dim ListeCategoriesAConvertir() As String = m_ContactOutlook.Categories.Split(";")
                        Dim strNouvelleListeCategories As String = ""

                        ' One Random instance serves the whole call, so every category created in
                        ' this loop draws its colour from the same sequence.
                        Dim rnd As New Random()

                        ' A fresh category table is loaded from the database here, separate from
                        ' maListeCategorie. Categories inserted below are therefore not present in
                        ' the caller's table.
                        Dim dtAPDC As New Dst_Contacts.CONTACT_CATEGORIESDataTable
                        Dim daAPDC As New Dst_ContactsTableAdapters.CONTACT_CATEGORIESTableAdapter

                        daAPDC.Fill(dtAPDC)

                        For i = 0 To ListeCategoriesAConvertir.GetUpperBound(0)
                            Dim NomCat As String = ListeCategoriesAConvertir(i).Trim
                            If NomCat = "" Then Continue For

                            ' Labels must match exactly after trimming. The label is passed
                            ' through DoubleQuote before being placed in the Select filter. When
                            ' several rows share a label, the Id of the first returned row is
                            ' used.
                            Dim ListeDrSpe() As Data.DataRow = dtAPDC.Select("Libelle = '" & DoubleQuote(NomCat) & "'")

                            Dim NumCat As Integer = 0
                            If ListeDrSpe.Length > 0 Then
                                NumCat = ListeDrSpe(0)("Id")
                            Else 'Il faut ajouter l'element
                                Dim NewDrApdc As Dst_Contacts.CONTACT_CATEGORIESRow = dtAPDC.NewCONTACT_CATEGORIESRow

                                NewDrApdc.Libelle = NomCat
                                ' Alpha is fixed at 255 and each channel comes from Next(0, 255),
                                ' which gives 0 to 254. For example, 12, 200 and 87 produce an
                                ' opaque colour stored as its ARGB integer.
                                NewDrApdc.Couleur = Color.FromArgb(255, rnd.Next(0, 255), rnd.Next(0, 255), rnd.Next(0, 255)).ToArgb

                                dtAPDC.AddCONTACT_CATEGORIESRow(NewDrApdc)

                                ' Each new row is written at once, and its Id is read right
                                ' afterwards. A label repeated later in the same list is then
                                ' found by Select instead of being added twice, so "VIP;VIP"
                                ' yields "#9#;#9#;" when VIP gets Id 9.
                                daAPDC.Update(dtAPDC)

                                NumCat = NewDrApdc.Id
                            End If
                            strNouvelleListeCategories = strNouvelleListeCategories & "#" & NumCat.ToString & "#" & ";"
                        Next

                        ' If every entry was empty, Categories becomes an empty string rather than
                        ' DBNull.
                        m_ContactValnenia("Categories") = strNouvelleListeCategories
                    End If

                    ' Notes takes RTFBody with neither a null check nor a length cut. Archive is
                    ' forced to False, so a contact updated from Outlook is unarchived and passes
                    ' the archive check at the top on later runs.
                    m_ContactValnenia("Notes") = m_ContactOutlook.RTFBody
                    m_ContactValnenia("Archive") = False

                    'AUTEUR DES MODIFICATIONS
                    m_ContactValnenia("LoginCreateur") = InformationsOutlook.strUtilisateurEnCours

                    ' Private, Personal and Confidential all map to ContactPrive True, and every
                    ' other sensitivity, Normal included, maps to False.
                    Select Case m_ContactOutlook.Sensitivity
                        Case Redemption.rdoSensitivity.olPrivate, Redemption.rdoSensitivity.olPersonal, Redemption.rdoSensitivity.olConfidential
                            m_ContactValnenia("ContactPrive") = True
                        Case Else
                            m_ContactValnenia("ContactPrive") = False
                    End Select


                    ' When HasPicture is True but the item has no attachments, the Valnenia Image
                    ' is left unchanged.
                    If m_ContactOutlook.HasPicture Then
                        Dim Attachments As Redemption.RDOAttachments = m_ContactOutlook.Attachments

                        Try
                            If Attachments.Count >= 1 Then
                                Dim strTempFolder As String = Environment.GetEnvironmentVariable("TEMP")

                                ' The temporary file is named after the EntryID. Any earlier file
                                ' with that name is deleted before the attachment is saved to it.
                                Dim strCheminImage As String = Path.Combine(strTempFolder, (m_ContactOutlook.EntryID & ".jpg"))

                                If File.Exists(strCheminImage) Then
                                    File.Delete(strCheminImage)
                                End If

                                ' The attachment is looked up by the name "ContactPicture.jpg". If
                                ' that lookup or any later step throws, the empty Catch leaves
                                ' Image as it was.
                                Attachments("ContactPicture.jpg").SaveAsFile(strCheminImage)

                                Dim byteArray As Byte() = Nothing
                                Using stream As New MemoryStream()
                                    ' The file is decoded and re-encoded as JPEG into memory. The
                                    ' Using block releases the file handle, so a later run can
                                    ' delete the file.
                                    Using contactImage As Image = Image.FromFile(strCheminImage)
                                        contactImage.Save(stream, Imaging.ImageFormat.Jpeg)
                                    End Using

                                    ' The array is sized exactly to the stream length. For
                                    ' example, 2048 bytes gives New Byte(2047). The Position is
                                    ' reset because Save left the stream at its end.
                                    byteArray = New Byte(stream.Length - 1) {}
                                    stream.Position = 0
                                    stream.Read(byteArray, 0, CInt(stream.Length))
                                    stream.Close()
                                End Using

                                m_ContactValnenia("Image") = byteArray

                            End If
                        Catch ex As Exception

                        End Try
                    Else
                        ' If Outlook has no picture, the Valnenia image is cleared.
                        m_ContactValnenia.Image = Nothing
                    End If

                    ' The log line uses the full Outlook FileAs, which can be longer than the 255
                    ' characters stored in Affiche_Comme.
                    StrDernierLogContacts.Append("Mise à jour du contact [" & m_ContactOutlook.FileAs & "] de Outlook vers Valnenia." & vbCrLf)
                Else
                    Return False
                End If

            End If

            ' Both branches reach this True. The archive skip at the top leaves through Exit
            ' Function and returns False.
            Return True

        Catch ex As Exception
            ' Errors are shown with the Information icon and give False. Changes already made to
            ' either contact stay in memory.
            XtraMessageBox.Show(ex.Message, "SyncrhoniserContactOutlook", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try

    End Function


#End Region

#End Region

End Class
