' Synchronises contacts between Outlook folders and the local contact database, and shows its
' progress on the form. SynchronisationAvecOutlook loads the contact tables, opens Outlook and a
' Redemption session, and reads every item of the chosen folders. It hands each contact item to
' SynchroniserContactOutlook, which passes a linked contact to the row overload, adds an unlinked
' one or deletes it, and returns the row id it matched. The collected ids stop the optional second
' pass from exporting those rows back to Outlook. Progress goes through RafraichirAvancement,
' which marshals to the UI thread, and every loop stops when blnFermer is set. InformationsOutlook
' must be set before a run, because every option is read from it.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Threading
Imports Google.GData.Client
Imports Google.GData.Contacts
Imports Google.GData.Extensions
Imports DevExpress.XtraEditors
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data.Event
Imports Google.Apis.Services


Imports Google.Apis.People.v1
Imports Google.Apis.People.v1.Data
Imports Google.Apis.Auth.OAuth2

Imports System.Reflection

Partial Public Class Synchronisation_Contact
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Backing field for InformationsOutlook. The methods below read it both directly and through
    ''' the property, and both reach the same object.
    ''' </summary>
    Private _InformationsOutlook As InformationsSynchronisationOutlook

    ' ''****************************************************************************
    ' ''' <summary>
    ' ''' Cataloge l'état actuelle de l'avancement de la synchronisation
    ' ''' </summary>



#Region "Delegate list views... must be done in the UI thread."


    ''' <summary>
    ''' Opens the Gmail contacts page by handing the address to the shell, so the default browser
    ''' shows it. Any failure is shown in a message box, and Finally restores the cursor on both
    ''' paths.
    ''' </summary>
    Private Sub AccederCompteGMail(sender As Object, e As EventArgs) Handles LabelControlInfosCompteGmail.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim myProcess As New Process()
            Dim myProcessStartInfo As New ProcessStartInfo("https://mail.google.com/mail/?hl=fr&shva=1#contacts")
            myProcess.StartInfo = myProcessStartInfo
            myProcess.Start()
        Catch z As Exception
            XtraMessageBox.Show(z.Message, "Ouvrir Lien gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''****************************************************************************
    ''' <summary>
    ''' Rafraichir l'avancement de la synchronisation
    ''' </summary>
    ''' <param name="_Etat"></param>
    ''' <remarks></remarks>
    Private Sub RafraichirAvancement(ByVal _Etat As tEtatAvancement, Optional ByVal _Nombre As Integer = -1)
        ' Exceptions are swallowed at the end of this method, so a display error never stops the
        ' synchronisation that reported it.
        Try
            ' Once the form is closing, progress calls do nothing, so worker loops may still call
            ' this while they wind down.
            If Me.blnFermer = True Then Exit Sub
            If Me.InvokeRequired Then
                ' Invoke is synchronous, so the worker thread waits until the UI thread has run
                ' this same method with the same arguments and taken the Else branch.
                Me.Invoke(RafraichirAvancementSynchronisation, _Etat, _Nombre)
            Else
                ' Only the states that reset or advance the bar read _Nombre. The others ignore
                ' it, so they can be called without it and keep the default.
                Select Case _Etat
                    Case tEtatAvancement.Outlook_Initialisation
                        Me.lblInfosActionContacts.Cursor = Cursors.Default
                        Me.lblInfosActionContacts.Text = "Connexion avec Outlook"
                        Me.lblInfosActionContacts.Refresh()
                        Me.lblInfosActionContacts.ForeColor = Color.Black
                        Me.lblInfosActionContacts.Font = New Font(Me.lblInfosActionContacts.Font.FontFamily, Me.lblInfosActionContacts.Font.Size, FontStyle.Regular)
                        Me.ProgressBarControl_GmailContacts.EditValue = 0
                        Me.lblInfosActionContacts.Visible = True
                        Me.ProgressBarControl_GmailContacts.Visible = True
                    Case tEtatAvancement.Outlook_RechercheDossier
                        Me.lblInfosActionContacts.Text = "Initialisation des contacts et des dossiers à synchroniser"
                    Case tEtatAvancement.Outlook_Synchronisation
                        ' Sets the bar's range to the total step count computed by the caller.
                        ' Each Avancement call then adds one step, so the bar fills exactly when
                        ' every counted step has run.
                        Me.ProgressBarControl_GmailContacts.Properties.Maximum = _Nombre
                        Me.ProgressBarControl_GmailContacts.EditValue = 0
                        Me.ProgressBarControl_GmailContacts.Refresh()
                        Me.lblInfosActionContacts.Text = "Synchronisation des contacts"
                    Case tEtatAvancement.Avancement
                        ' Adds _Nombre to the current value. With Maximum 50 and 49 steps done,
                        ' one more call with 1 brings the bar to 50.
                        Me.ProgressBarControl_GmailContacts.EditValue = CType(Me.ProgressBarControl_GmailContacts.EditValue, Integer) + _Nombre
                        Me.ProgressBarControl_GmailContacts.Refresh()
                    Case tEtatAvancement.Outlook_SynchronisationTermine
                        Me.lblInfosActionContacts.Text = "Enregistrement des contacts en cours..."
                    Case tEtatAvancement.Outlook_DemarrerSynchronisationValnenia
                        Me.lblInfosActionContacts.Text = "Ajout des contacts dans Outlook"
                    Case tEtatAvancement.Fin
                        ' Forces the bar to its maximum whatever the step count reached, because
                        ' Fin only arrives after both passes are finished.
                        Me.ProgressBarControl_GmailContacts.EditValue = Me.ProgressBarControl_GmailContacts.Properties.Maximum
                        Me.ProgressBarControl_GmailContacts.Refresh()
                        Me.lblInfosActionContacts.Text = "Synchronisation des contacts terminée."
                        Me.lblInfosActionContacts.Cursor = Cursors.Hand
                        Me.lblInfosActionContacts.ForeColor = Color.DarkBlue
                        Me.lblInfosActionContacts.Font = New Font(Me.lblInfosActionContacts.Font.FontFamily, Me.lblInfosActionContacts.Font.Size, FontStyle.Italic)
                        Me.btnAnnuler.Visible = False

                        Me.lblInfosActionContacts.Text = "Synchronisation terminée (Cliquez ici pour visualiser le rapport)"

                    ' Unlike Fin, this state keeps the cancel button visible and only marks the
                    ' label red and italic.
                    Case tEtatAvancement.FinAvecErreur
                        Me.lblInfosActionContacts.Text = "Synchronisation des contacts terminée."
                        Me.lblInfosActionContacts.Cursor = Cursors.Hand
                        Me.lblInfosActionContacts.ForeColor = Color.Red
                        Me.lblInfosActionContacts.Font = New Font(Me.lblInfosActionContacts.Font.FontFamily, Me.lblInfosActionContacts.Font.Size, FontStyle.Italic)

                    Case tEtatAvancement.GMail_Initialisation
                        Me.lblInfosActionContacts.Cursor = Cursors.Default
                        Me.lblInfosActionContacts.Text = "Initialisation de la connexion avec GMail"
                        Me.lblInfosActionContacts.Refresh()
                        Me.lblInfosActionContacts.ForeColor = Color.Black
                        Me.lblInfosActionContacts.Font = New Font(Me.lblInfosActionContacts.Font.FontFamily, Me.lblInfosActionContacts.Font.Size, FontStyle.Regular)
                        Me.ProgressBarControl_GmailContacts.EditValue = 0
                        Me.lblInfosActionContacts.Visible = True
                        Me.ProgressBarControl_GmailContacts.Visible = True
                    Case tEtatAvancement.GMail_ErreurConnexion
                        Me.lblInfosActionContacts.Text = "Erreur de connexion au service Gmail (Cliquez ici pour visualiser le rapport)"
                        Me.lblInfosActionContacts.Cursor = Cursors.Hand
                        Me.lblInfosActionContacts.ForeColor = Color.Red
                        Me.lblInfosActionContacts.Font = New Font(Me.lblInfosActionContacts.Font.FontFamily, Me.lblInfosActionContacts.Font.Size, FontStyle.Italic)
                        Me.lblInfosActionContacts.Refresh()
                    Case tEtatAvancement.GMail_RechercheDuGroupe
                        Me.lblInfosActionContacts.Text = "Recherche du groupe Valnenia dans Gmail"
                    Case tEtatAvancement.GMail_TransfertDesContacts
                        Me.lblInfosActionContacts.Text = "Transfert des contacts Valnenia vers Gmail ..."

                        ' Each Gmail phase resets the bar to its own item count, so a later phase
                        ' does not continue the count of an earlier one.
                        Me.ProgressBarControl_GmailContacts.Properties.Maximum = _Nombre
                        Me.ProgressBarControl_GmailContacts.EditValue = 0
                        Me.ProgressBarControl_GmailContacts.Refresh()
                    Case tEtatAvancement.GMail_DemarrageSynchronisation
                        Me.lblInfosActionContacts.Text = "Synchronisation des contacts avec GMail ..."
                        Me.ProgressBarControl_GmailContacts.Properties.Maximum = _Nombre
                        Me.ProgressBarControl_GmailContacts.EditValue = 0
                        Me.ProgressBarControl_GmailContacts.Refresh()

                End Select
            End If
        Catch z As Exception
        End Try
    End Sub

#End Region

    ''****************************************************************************
    ''' <summary>
    ''' Récupère / Défini les informations de connexion à la base de données
    ''' </summary>
    Public WriteOnly Property InformationsServeur() As SqlConnection
        Set(value As SqlConnection)
            ' Write-only: callers hand the connection in, and nothing in this class reads it back
            ' through the property.
            _InformationsServeur = value
        End Set
    End Property
    ''****************************************************************************
    ''' <summary>
    ''' Paramètres de synchronisation
    ''' </summary>
    Public Property InformationsOutlook() As InformationsSynchronisationOutlook
        Get
            ' Holds all the synchronisation options: folders to read, target folder for exports,
            ' and the add and delete switches. If it is Nothing, a run ends in the error path of
            ' SynchronisationAvecOutlook.
            Return _InformationsOutlook
        End Get
        Set(value As InformationsSynchronisationOutlook)
            _InformationsOutlook = value
        End Set
    End Property

    Public WriteOnly Property PeutAjouterContact As Boolean
        Set(value As Boolean)
            ' Write-only flag stored in a field. Callers set it, and no getter exposes it.
            m_bln_PeutAjouterContact = value
        End Set
    End Property

    Public WriteOnly Property PeutModifierContact As Boolean
        Set(value As Boolean)
            m_bln_PeutModifierContact = value
        End Set
    End Property

    ''****************************************************************************
    ''' <summary>
    ''' Démarre la synchronisation avec Outlook
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DemarrerSynchronisation_Outlook()
        ' The outer Try also covers the Fill on Dst_Contacts1, a dataset separate from the
        ' MesContacts set that the synchronisation loads again for itself.
        Try
            Me.ContactTableAdapter1.Fill(Me.Dst_Contacts1.CONTACT)

            Dim blnRetour As Boolean = False

            Try
                ' The label and bar are reset before the run starts, so a previous run's final
                ' colour or font does not remain.
                Me.RafraichirAvancement(tEtatAvancement.Outlook_Initialisation)


                ' The Boolean result is discarded here. Failures are reported by message boxes and
                ' by the FinAvecErreur state.
                Call SynchronisationAvecOutlook()

            Catch z As Exception
                XtraMessageBox.Show(z.Message, "Debut Synchronisation Contact", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Catch z As Exception
            XtraMessageBox.Show(z.Message, "Debut Synchronisation Contact", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil. An empty string, and Nothing because VB compares it equal to "", is
    ''' returned unchanged.
    ''' </summary>
    Private Function DoubleQuote(ByVal strText As String) As String
        If strText <> "" Then
            DoubleQuote = Replace(strText, "'", "''")
        Else
            DoubleQuote = strText
        End If
    End Function


    ''****************************************************************************
    ''' <summary>
    ''' Trouver les dossiers à synchroniser dans Outlook
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RechercherDossier_A_Synchroniser() As List(Of Outlook.MAPIFolder)
        ' On any exception, and on Exit Function while closing, the function returns Nothing. The
        ' caller's For Each then throws and the run ends through its Catch.
        Try
            Dim lstDossiers As New List(Of Outlook.MAPIFolder)
            ' The configured folder list is used only when it contains non-blank text. Otherwise
            ' the default contacts folder is used.
            If Me._InformationsOutlook.strDossierASynchroniser IsNot Nothing AndAlso Me.InformationsOutlook.strDossierASynchroniser.Trim <> "" Then
                ' Entries are separated by semicolons and trimmed. For example, "Contacts;
                ' Clients" gives two lookups, "Contacts" and "Clients", added in that order.
                Dim s() As String = Me.InformationsOutlook.strDossierASynchroniser.Split(";"c)
                For Each z As String In s
                    If Me.blnFermer = True Then Exit Function
                    lstDossiers.Add(Me.ChercherDossierOutlook(z.Trim))
                Next
            Else
                ' Needs oNS, so this function must run only after SynchronisationAvecOutlook has
                ' created the MAPI namespace.
                Dim d As Outlook.MAPIFolder = Me.oNS.GetDefaultFolder(Outlook.OlDefaultFolders.olFolderContacts)
                lstDossiers.Add(d)
            End If
            Return lstDossiers
        Catch z As Exception
            Return Nothing
        End Try
    End Function


    ''****************************************************************************
    ''' <summary>
    ''' Synchronise Valnenia avec le dossier de la BAL courante présent dans Outlook
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SynchronisationAvecOutlook() As Boolean
        ' Marks this call as the one that set the re-entry flag, so Finally clears the flag only
        ' for that run and not for a refused second call.
        Dim blnSynchroLancee As Boolean = False
        Try
            ' Exit Function inside this Try returns False, the default Boolean, and still runs
            ' Finally.
            If Me.blnFermer Then Exit Function

            ' This guards against re-entry. The flag is set just below and cleared in Finally by
            ' the run that set it, so every exit path of that run, including Exit Function,
            ' releases it.
            If Me.bln_SynchronisationContactOutlook Then
                XtraMessageBox.Show("Une synchronisation des contacts Outlook est déjà en cours d'exécution.", "Impossible de lancer une autre synchronisation", MessageBoxButtons.OK, MessageBoxIcon.Error)
                SynchronisationAvecOutlook = False

                Exit Function
            End If

            Me.bln_SynchronisationContactOutlook = True
            blnSynchroLancee = True
            ' Each run starts a new log builder, so the log holds only the latest run. It is
            ' appended to once more when the run ends normally.
            Me.StrDernierLogContacts = New System.Text.StringBuilder("DEBUT de la synchronisation : " & Now & vbCrLf)

            ' A fresh dataset per run holds contacts, their interlocutors and categories. The
            ' categories table is passed to the row overload for each linked contact.
            Me.MesContacts = New Dst_Contacts
            Me.ContactTableAdapter1.Fill(Me.MesContacts.CONTACT)
            Me.ContacT_INTERLOCUTEURTableAdapter1.Fill(Me.MesContacts.CONTACT_INTERLOCUTEUR)
            Dim _TA_Categorie As Synchronisation_Gmail2.Dst_ContactsTableAdapters.CONTACT_CATEGORIESTableAdapter = New Synchronisation_Gmail2.Dst_ContactsTableAdapters.CONTACT_CATEGORIESTableAdapter()
            _TA_Categorie.Fill(Me.MesContacts.CONTACT_CATEGORIES)

            ' A new Outlook instance and MAPI namespace are created for every run. oNS must exist
            ' before the folder search below.
            Me.oApp = New Outlook.Application
            Me.oNS = Me.oApp.GetNamespace("mapi")

            Try
                If oNS.Offline = False Then
                    ' Logon is tried only when Outlook is not offline. Its failure is ignored, so
                    ' the run continues with whatever session Outlook already has.
                    oNS.Logon("Outlook", Type.Missing, False, True)
                End If
            Catch z As Exception

            End Try


            ' Items are read through this Redemption session rather than the Outlook objects. The
            ' folder list is still found through Outlook.
            Me.maSessionRedemption = New Redemption.RDOSession()
            Me.maSessionRedemption.Logon()

            Me.RafraichirAvancement(tEtatAvancement.Outlook_RechercheDossier)

            Dim _ListeDossiers As List(Of Outlook.MAPIFolder) = Me.RechercherDossier_A_Synchroniser()

            ' Total step count is every item in the chosen folders, plus every contact row when
            ' the export pass is enabled. For example, folders of 40 and 10 items and 25 rows give
            ' a maximum of 75.
            Dim _NombrePropriete As Integer = 0

            For Each z As Outlook.MAPIFolder In _ListeDossiers
                _NombrePropriete += z.Items.Count
            Next

            If Me.InformationsOutlook.blnAjouterContactDansOutlook Then
                _NombrePropriete += Me.MesContacts.CONTACT.Count
            End If

            Me.RafraichirAvancement(tEtatAvancement.Outlook_Synchronisation, _NombrePropriete)

            '--------------------------------------------------------------------
            '---MODIF avec Redemption car sinon bug dans Outlook 
            '--------------------------------------------------------------------
            Dim lstIDContactsMisAJour As New List(Of Integer)
            For Each z As Outlook.MAPIFolder In _ListeDossiers
                If Me.blnFermer Then Exit Function

                ' Each Outlook folder is opened in the Redemption session by its FolderPath, so
                ' both models refer to the same folder.
                Dim objNS As Redemption.RDOFolder = Me.maSessionRedemption.GetFolderFromPath(z.FolderPath)

                For Each frsItem As Object In objNS.Items
                    If Me.blnFermer Then Exit Function

                    ' Progress advances before the type check, so items that are not contacts
                    ' still count a step and the bar can still reach the total computed above.
                    Me.RafraichirAvancement(tEtatAvancement.Avancement, 1)

                    Dim frsZ As Redemption.RDOContactItem = TryCast(frsItem, Redemption.RDOContactItem)
                    If frsZ Is Nothing Then Continue For

                    ' Only a non -1 result marks a row as handled. That covers a linked row that
                    ' was found and a contact newly added to the database.
                    Dim _IdContact As Integer = Me.SynchroniserContactOutlook(frsZ)
                    If _IdContact <> -1 Then
                        lstIDContactsMisAJour.Add(_IdContact)
                    End If
                Next

            Next


            '--------------------------------------------------------------------

            If Me.blnFermer Then Exit Function
            ' The in-memory CONTACT changes from the first pass are written to the database here,
            ' before any export to Outlook starts.
            Me.RafraichirAvancement(tEtatAvancement.Outlook_SynchronisationTermine)

            ' A failed save ends the run with an error.
            Me.ContactTableAdapter1.Update(Me.MesContacts.CONTACT)


            If Me.InformationsOutlook.blnAjouterContactDansOutlook Then
                Me.RafraichirAvancement(tEtatAvancement.Outlook_DemarrerSynchronisationValnenia)

                ' The export folder is resolved once and reused for every exported row.
                Dim ns As Outlook.MAPIFolder = ChercherDossierOutlook(Me.InformationsOutlook.strDossierAjoutContact)

                For Each DstPropositionRow As Dst_Contacts.CONTACTRow In Me.MesContacts.CONTACT

                    If Me.blnFermer Then Exit Function

                    ' Every row advances the bar, including rows skipped below, which keeps the
                    ' count equal to the one computed before the first pass.
                    Me.RafraichirAvancement(tEtatAvancement.Avancement, 1)

                    ' Rows whose id was returned by the first pass, i.e. rows linked to an Outlook
                    ' contact, are not exported again.
                    If lstIDContactsMisAJour.Contains(DstPropositionRow.IdContact) = False Then
                        Me.ExporterContactVersOutlook(DstPropositionRow, ns)
                    End If

                Next
            End If
            If Me.blnFermer Then Exit Function

            Me.StrDernierLogContacts.Append("FIN de la synchronisation : " & Now & vbCrLf)

            ' Cleared here on the normal path. Finally clears the flag again, so the UI is free
            ' before the final message box.
            Me.bln_SynchronisationContactOutlook = False


            Me.RafraichirAvancement(tEtatAvancement.Fin)
            XtraMessageBox.Show("La synchronisation des contacts est terminée.", "Synchronisation", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The session is closed here on success. Finally checks LoggedOn before it tries
            ' again.
            Me.maSessionRedemption.Logoff()

            SynchronisationAvecOutlook = True

        Catch z As Exception
            ' On any failure the message is shown and the label turns to the error state. The
            ' function then returns False.
            XtraMessageBox.Show(z.Message, "Synchronisation", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.RafraichirAvancement(tEtatAvancement.FinAvecErreur)
            SynchronisationAvecOutlook = False
        Finally
            If blnSynchroLancee Then
                Me.bln_SynchronisationContactOutlook = False
                Try
                    ' A second logoff attempt covers runs that ended early. Its errors are ignored
                    ' so that Finally itself cannot throw.
                    If Me.maSessionRedemption IsNot Nothing AndAlso Me.maSessionRedemption.LoggedOn Then Me.maSessionRedemption.Logoff()
                Catch
                End Try
            End If
        End Try
    End Function


    ''****************************************************************************
    ''' <summary>
    ''' Synchronise un contact Outlook avec Valnenia
    ''' </summary>
    ''' <param name="_Contact">Outlook contact à synchroniser</param>
    ''' <returns>Identifiant de la proposition présente dans Valnenia</returns>
    ''' <remarks></remarks>
    Private Function SynchroniserContactOutlook(ByVal _Contact As Redemption.RDOContactItem) As Integer
        Try
            ' Stays -1 unless a linked row or a newly added row supplies an id. So a contact that
            ' is not matched, or is deleted, does not shield any row from the export pass.
            Dim _IdContactTraite As Integer = -1

            ' A numeric id is stored again as a text property written by EcrireIdValnenia. Remove
            ' must come before Add because both use the same property name. From then on the value
            ' is read back through LireIdValnenia.
            If _Contact.UserProperties("IdContactValnenia") IsNot Nothing Then
                ' Only a numeric value is rewritten. A value that is already text goes straight to
                ' the checks below.
                If IsNumeric(_Contact.UserProperties("IdContactValnenia").Value) Then

                    Dim _IdContact As Integer = CType(_Contact.UserProperties("IdContactValnenia").Value, Integer)

                    _Contact.UserProperties.Remove("IdContactValnenia")
                    _Contact.UserProperties.Add("IdContactValnenia", Redemption.rdoUserPropertyType.olText)
                    _Contact.UserProperties("IdContactValnenia").Value = EcrireIdValnenia("", _IdContact)
                End If


                ' The existence check and the row lookup both use the property's text form,
                ' whether or not it was just rewritten.
                If Me.ContactExisteDansCetteBase(CStr(_Contact.UserProperties("IdContactValnenia").Value)) = True Then

                    Dim _Integer As Integer = 0

                    ' The filter is built by concatenation from the numeric id that LireIdValnenia
                    ' returns.
                    Dim Lst As List(Of DataRow) = MesContacts.CONTACT.Select("IdContact=" & CStr(Me.LireIdValnenia(CStr(_Contact.UserProperties("IdContactValnenia").Value)))).ToList
                    ' The id is recognised, but no row with it is loaded in MesContacts.CONTACT.
                    If Lst.Count > 0 Then
                        ' The row's id is reported whether or not the overload synchronised it
                        ' (archived, not allowed), so the row linked to this contact is not exported
                        ' again.
                        Me.SynchroniserContactOutlook(_Contact, CType(Lst.First, Dst_Contacts.CONTACTRow), Me.MesContacts.CONTACT_CATEGORIES)
                        _IdContactTraite = CType(Lst.First, Dst_Contacts.CONTACTRow).IdContact
                    Else
                        ' In that case, and only when the delete option is set, the Outlook
                        ' contact is deleted. The function still returns -1.
                        If Me._InformationsOutlook.blnSupprimerContactOutlook = True Then
                            _Contact.Delete()
                        End If
                    End If

                Else
                    ' The id is not recognised by ContactExisteDansCetteBase. The contact is added
                    ' to Valnenia only when that option is set.
                    If Me._InformationsOutlook.blnAjouterContactDansValnenia = True Then
                        ' The id of the newly added row is returned, so the export pass does not
                        ' send it back to Outlook.
                        _IdContactTraite = Me.AjouterContactDansValnenia(_Contact)
                    End If
                End If
            Else
                ' The contact carries no Valnenia id, so it counts as new on the Outlook side.
                If Me._InformationsOutlook.blnAjouterContactDansValnenia = True Then
                    _IdContactTraite = Me.AjouterContactDansValnenia(_Contact)
                End If
            End If

            Return _IdContactTraite

        Catch z As Exception
            ' Any error on this contact yields -1, so the caller moves on to the next item, and no
            ' row id is recorded for this contact.
            Return -1
        End Try

    End Function

End Class
