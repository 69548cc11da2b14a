''' <summary>
''' La part de l'hôte pour la synchronisation du calendrier Gmail : un SchedulerStorage sur la table
''' RENDEZVOUS (chargée et enregistrée par le RENDEZVOUSTableAdapter du projet quand la fenêtre le
''' demande), les options lues dans la ligne UTILISATEURS de l'utilisateur puis sur la ligne de
''' commande, et la fenêtre Synchronisation_Calendrier.
''' Les options s'écrivent "Cle=Valeur", séparées par des ";" dans la colonne
''' optionsSynchroCalendrierGmail, une par argument sur la ligne de commande : Login, NomCalendrier,
''' RangeDebut et RangeFin (Aujourdhui, 1S, 2S, 3S, 1M, 2M, 3M), Categories (ids séparés par des
''' virgules), Ressources (idem), SansRessources et JamaisSupprimer (0 ou 1), RessourceDefaut (Moi :
''' les évènements venus de Gmail ont l'utilisateur pour ressource ; Aucune) ; un argument sans "="
''' est ignoré.
''' </summary>
Public Class ModeCalendrier

#Region "Déclarations"

    Public ReadOnly Fenetre As Synchronisation_Calendrier
    Public ReadOnly Stockage As New DevExpress.XtraScheduler.SchedulerStorage
    Public ReadOnly DstRdv As New Dst_RDV
    Private ReadOnly m_taRendezVous As Dst_RDVTableAdapters.RENDEZVOUSTableAdapter

#End Region

#Region "Démarrage"

    ''' <summary>Ouvre la synchronisation du calendrier pour ce login.</summary>
    Public Shared Sub Executer(ByVal strLogin As String, ByVal tblOptions As String(), ByVal strConnexion As String)
        Dim hote As ModeCalendrier = Preparer(strLogin, tblOptions, strConnexion)
        If hote Is Nothing Then Exit Sub
        Using hote.Fenetre
            hote.Fenetre.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' L'hôte prêt à montrer la fenêtre, ses options remplies depuis la ligne UTILISATEURS du login
    ''' puis la ligne de commande ; Nothing si l'utilisateur n'existe pas.
    ''' </summary>
    Public Shared Function Preparer(ByVal strLogin As String, ByVal tblOptions As String(), ByVal strConnexion As String) As ModeCalendrier
        Dim hote As New ModeCalendrier(strLogin, strConnexion)

        Dim dstUtilisateurs As New DST_UTILISATEURS
        Dim taUtilisateurs As New DST_UTILISATEURSTableAdapters.UTILISATEURSTableAdapter
        taUtilisateurs.Fill(dstUtilisateurs.UTILISATEURS)
        Dim rowUtilisateur As DST_UTILISATEURS.UTILISATEURSRow = dstUtilisateurs.UTILISATEURS.FindByLogin(strLogin)
        If rowUtilisateur Is Nothing Then
            hote.Fenetre.Dispose()
            Console.Error.WriteLine("Utilisateur inconnu : " & strLogin)
            Return Nothing
        End If

        Dim lstOptions As New List(Of String)
        If Not rowUtilisateur.IsNull("optionsSynchroCalendrierGmail") Then
            lstOptions.AddRange(CStr(rowUtilisateur("optionsSynchroCalendrierGmail")).Split(";"c))
        End If
        If tblOptions IsNot Nothing Then lstOptions.AddRange(tblOptions)
        hote.Fenetre.mOptionsSynchroCalendrierGmail = LireOptions(lstOptions, If(rowUtilisateur.IsNull("Mail"), "", CStr(rowUtilisateur("Mail"))))
        Return hote
    End Function

    Private Sub New(ByVal strLogin As String, ByVal strConnexion As String)
        With Stockage.Appointments
            .DataSource = DstRdv
            .DataMember = "RENDEZVOUS"
            .Mappings.AppointmentId = "Id"
            .Mappings.Start = "Datedebut"
            .Mappings.End = "Datefin"
            .Mappings.Subject = "Sujet"
            .Mappings.Description = "Description"
            .Mappings.Location = "Location"
            .Mappings.AllDay = "Journee"
            .Mappings.Label = "Label"
            .Mappings.Status = "Status"
            .Mappings.Type = "Type"
            .Mappings.RecurrenceInfo = "Recurrence"
            .Mappings.ReminderInfo = "Reminder"
            .Mappings.ResourceId = "Ressource"
            .CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Id", "Id"))
            .CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("DateModif", "DateModif"))
            .CustomFieldMappings.Add(New DevExpress.XtraScheduler.AppointmentCustomFieldMapping("Auteur", "Auteur"))
        End With

        Fenetre = New Synchronisation_Calendrier(Stockage, strLogin, "")
        ' Les adaptateurs du projet (rendez-vous, catégories, liens, utilisateurs) lisent cette chaîne
        Fenetre.ConnexionSql = strConnexion
        m_taRendezVous = New Dst_RDVTableAdapters.RENDEZVOUSTableAdapter
        m_taRendezVous.Fill(DstRdv.RENDEZVOUS)

        AddHandler Fenetre.FillDataSourceSelonDate, AddressOf ChargerSelonDate
        AddHandler Fenetre.FillDataNormal, AddressOf ChargerNormal
        AddHandler Fenetre.EnregistrerDataSource, AddressOf Enregistrer
    End Sub

#End Region

#Region "Réponses aux évènements de la fenêtre"

    Private Sub ChargerSelonDate(ByVal dtmDebut As Date, ByVal dtmFin As Date)
        m_taRendezVous.FillBy(DstRdv.RENDEZVOUS, dtmDebut, dtmFin)
    End Sub

    Private Sub ChargerNormal()
        m_taRendezVous.Fill(DstRdv.RENDEZVOUS)
    End Sub

    Private Sub Enregistrer()
        m_taRendezVous.Update(DstRdv.RENDEZVOUS)
    End Sub

#End Region

#Region "Options"

    Private Shared Function LireOptions(ByVal lstOptions As List(Of String), ByVal strMail As String) As Synchronisation_Calendrier.OptionsSynchroCalendrierGmail
        Dim mesOptions As New Synchronisation_Calendrier.OptionsSynchroCalendrierGmail
        mesOptions.Login = strMail
        mesOptions.NomCalendrier = "Valnenia"
        mesOptions.RangeDebut = Synchronisation_Calendrier.casdateRange._1S
        mesOptions.RangeFin = Synchronisation_Calendrier.casdateRange._1M
        mesOptions.IdCategoriePriveeParDefaut = -1

        For Each strOption As String In lstOptions
            Dim pos As Integer = strOption.IndexOf("="c)
            If pos < 0 Then Continue For
            Dim strValeur As String = strOption.Substring(pos + 1).Trim
            Select Case strOption.Substring(0, pos).Trim.ToLowerInvariant
                Case "login"
                    mesOptions.Login = strValeur
                Case "nomcalendrier"
                    mesOptions.NomCalendrier = strValeur
                Case "rangedebut"
                    mesOptions.RangeDebut = CType([Enum].Parse(GetType(Synchronisation_Calendrier.casdateRange), "_" & strValeur, True), Synchronisation_Calendrier.casdateRange)
                Case "rangefin"
                    mesOptions.RangeFin = CType([Enum].Parse(GetType(Synchronisation_Calendrier.casdateRange), "_" & strValeur, True), Synchronisation_Calendrier.casdateRange)
                Case "categories"
                    mesOptions.CategoriesValneniaASynchroniser = New List(Of Integer)
                    For Each strId As String In strValeur.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                        mesOptions.CategoriesValneniaASynchroniser.Add(CInt(strId))
                    Next
                Case "ressources"
                    mesOptions.RessourcesValneniaASynchroniser = New List(Of String)(strValeur.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries))
                Case "sansressources"
                    mesOptions.blnInclureEvenementsSansRessources = (strValeur = "1")
                Case "jamaissupprimer"
                    mesOptions.blnJAMAISsupprimerDansValnenia = (strValeur = "1")
                Case "ressourcedefaut"
                    mesOptions.LoginRessourceDefaut = CType([Enum].Parse(GetType(Synchronisation_Calendrier.TypeRessourcedefaut), strValeur, True), Synchronisation_Calendrier.TypeRessourcedefaut)
            End Select
        Next
        Return mesOptions
    End Function

#End Region

End Class
