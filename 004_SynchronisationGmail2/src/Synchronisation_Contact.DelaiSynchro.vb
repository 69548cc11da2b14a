' Decides whether a Gmail contact synchronisation may start, and declares the types the form's
' synchronisation code uses. It reads the account's last-sync time from the SYNCHRO_GMAIL dataset
' and compares it with the configured minimum delay. On first use it finds the account by login;
' after that it uses the cached IdCompteEncours. It creates the account row when missing and
' stores both the id and the last date in form fields for later calls. Alongside it sit the Gmail
' option structure, the image-transfer modes, the progress states for Outlook and Gmail, and the
' Outlook settings structure.
Imports System.Data.SqlClient
Imports Google.GData.Contacts
Imports Google.GData.Extensions
Imports Google.GData.Client
Imports Google.GData.Extensions.ProfilesExtNameSpace
Imports Google.Apis.People.v1
Imports Google.Apis.Services
Imports Google.Apis.Auth.OAuth2
Imports DevExpress.XtraEditors


Partial Public Class Synchronisation_Contact
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Modules spécifiques"



    ''' <summary>
    ''' Returns True when synchronisation should be skipped: too soon, account row unavailable, or
    ''' any exception. Returns False only when the delay has elapsed.
    ''' </summary>
    Private Function DateLastSynchroInferieureUneMinute() As Boolean
        Try
            ' Reloads the table on every call so that the last-sync date and any row added since
            ' are current.
            Me.SynchrO_GMAILTableAdapter1.Fill(Me.Dst_Synchro_Gmail1.SYNCHRO_GMAIL)
            Dim CRowGmailSynchro As Dst_Synchro_Gmail.SYNCHRO_GMAILRow = Nothing
            '=================Trouver le compte en cours 
            If IdCompteEncours = -1 Then
                ' The login goes through DoubleQuote before being placed inside the quoted LIKE
                ' filter.
                Dim _Rows As List(Of DataRow) = Me.Dst_Synchro_Gmail1.SYNCHRO_GMAIL.Select("Compte LIKE '" & DoubleQuote(LoginGmail) & "'").ToList
                If _Rows.Count > 0 Then CRowGmailSynchro = CType(_Rows.First, Dst_Synchro_Gmail.SYNCHRO_GMAILRow)
                Dim second As Boolean = False
                ' Retries exactly once: the first pass adds the account row, and the second shows
                ' the error and gives up with True.
                While CRowGmailSynchro Is Nothing
                    If second Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Compte Gmail non trouvé dans la table.", "Synchronisation Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return True
                    Else
                        CRowGmailSynchro = AjouterCompteDanstableGmail()
                        second = True
                    End If
                End While
                ' Caching the id makes later calls take the FindByIdSynchro branch instead of the
                ' login search.
                IdCompteEncours = CRowGmailSynchro.IdSynchro
                ' When the column is null, m_DateDerniere_Synchro keeps whatever value it already
                ' held.
                If Not CRowGmailSynchro.IsLastmailUpdateNull Then m_DateDerniere_Synchro = CRowGmailSynchro.LastmailUpdate
            Else
                'On continue la synchro en cours
                CRowGmailSynchro = Me.Dst_Synchro_Gmail1.SYNCHRO_GMAIL.FindByIdSynchro(IdCompteEncours)
                Dim second As Boolean = False
                While CRowGmailSynchro Is Nothing
                    If second Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Compte Gmail non trouvé dans la table.", "Synchronisation Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return True
                    Else
                        CRowGmailSynchro = AjouterCompteDanstableGmail()
                        second = True
                    End If
                End While
                If Not CRowGmailSynchro.IsLastmailUpdateNull Then m_DateDerniere_Synchro = CRowGmailSynchro.LastmailUpdate
            End If


            '================== Tester si les synchro se sont lancés réellement pendant cet interval de temps
            Dim tim As TimeSpan = Now.Subtract(m_DateDerniere_Synchro)
            ' Example: with a 30-minute delay, a last sync 20 minutes ago gives 20 < 30 and
            ' returns True, while one 45 minutes ago returns False. A gap of a day or more always
            ' returns False.
            If tim.Days > 0 Or tim.TotalMinutes >= mOptionsSynchroContactGmail.Delai_Minutes_Entre_Synchro Then
                Return False
            Else
                Return True
            End If


        Catch ex As Exception
            ' Errors, including a failed Fill, are treated as "too soon", so no synchronisation
            ' starts.
            Return True
        End Try

    End Function
    Private Delegate Sub Synchronisation_Refresh(ByVal _Etat As tEtatAvancement, ByVal _Nombre As Integer)

    Private Structure tNomComplet
        Dim str_Titre As String
        Dim str_Prenom As String
        Dim str_Nom As String
        Dim str_NomComplet As String
    End Structure

    ''' <summary>
    ''' Three modes, stored as 0 to 2, used by the two photo fields of sOptionsSynchroContactGmail.
    ''' </summary>
    Public Enum tOptionsTransfertImage
        Jamais = 0
        SeulementSiVide = 1
        Toujours = 2
    End Enum
    Structure sOptionsSynchroContactGmail
        Dim login As String
        Dim Password As String
        ''' <summary>
        ''' Minimum gap in minutes, read by DateLastSynchroInferieureUneMinute.
        ''' </summary>
        Dim Delai_Minutes_Entre_Synchro As Integer
        Dim intTimeout As Integer
        Dim ChargerPhotoDansGmail As tOptionsTransfertImage
        Dim ChargerPhotoDansValnenia As tOptionsTransfertImage
        Dim blnAjouterlesContactsGmailDansValnenia As Boolean
        Dim blnSupprimerlesContactsValneniaDansGmail As Boolean
        Dim blnSynchroniserContactsArchives As Boolean
        Dim blnSynchroniserInterlocuteurs As Boolean
        Dim intCategorieValneniaASynchroniser As Integer
    End Structure

    Private Enum TypeInfoAdresse
        Rue = 1
        CP = 2
        Ville = 3
    End Enum

    ''' <summary>
    ''' Values are explicit and not in declaration order (Avancement is 3), so moving lines leaves
    ''' the numbers unchanged.
    ''' </summary>
    Private Enum tEtatAvancement
        Outlook_Initialisation = 0
        Outlook_RechercheDossier = 1
        Outlook_Synchronisation = 2
        Outlook_SynchronisationTermine = 4
        Outlook_DemarrerSynchronisationValnenia = 5
        Avancement = 3
        Fin = 6
        FinAvecErreur = 7
        GMail_Initialisation = 8
        GMail_ErreurConnexion = 9
        GMail_RechercheDuGroupe = 10
        GMail_TransfertDesContacts = 11
        GMail_DemarrageSynchronisation = 12
    End Enum

    Public Enum tModeSynchro
        GMail = 1
        Outlook = 2
    End Enum

    Public Structure InformationsSynchronisationOutlook
        Dim strUtilisateurEnCours As String
        Dim sqlConnexion As SqlConnection
        Dim strDossierASynchroniser As String
        Dim strDossierAjoutContact As String
        Dim blnSynchroniserContactsArchives As Boolean
        Dim blnAjouterContactDansOutlook As Boolean
        Dim blnAjouterContactDansValnenia As Boolean
        Dim blnSupprimerContactOutlook As Boolean
    End Structure

#End Region

End Class
