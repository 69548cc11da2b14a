' Synchronises the appointments held in a SchedulerStorage with one calendar in the user's Google
' account through the Calendar v3 API, in both directions, over a date window. Load reads the
' options structure and turns it into that window. A timer tick then opens the OAuth connection
' and runs SynchroniserCalendrierAvecGmail, which finds or creates the calendar, walks the local
' appointments and then the Google events. A database table maps each appointment Id to its Google
' event id, and each event pushed from here carries that Id in the shared extended property "OI",
' so later runs can tell where an event came from. The host loads and saves data through the
' events the form raises, and progress and a text log drive the status label.
Imports Google.Apis.Calendar.v3
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Services
Imports Google.Apis.Util.Store
Imports System.Threading
Imports System.Text
Imports System.IO
Imports System.Data
Imports System.Math
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors
''' <summary>
''' Construct it with the host's SchedulerStorage, then assign mOptionsSynchroCalendrierGmail before
''' the form loads, because Load reads the options at once and arms the timer that starts the sync.
''' </summary>
Public Class Synchronisation_Calendrier

    ''' <summary>
    ''' Window offsets chosen in the options. RangeDebut counts back from today and RangeFin counts
    ''' forward: 0 is today, 1 to 3 are that many weeks, and 4 to 6 are one to three months. Load
    ''' turns them into m_DateDebut and m_DateFin.
    ''' </summary>
    Public Enum casdateRange
        _Aujourdhui = 0
        _1S = 1
        _2S = 2
        _3S = 3
        _1M = 4
        _2M = 5
        _3M = 6
    End Enum

    ''' <summary>
    ''' Overwritten with each calendar's Summary while CreerCalendrierValneniaDansGmail scans the
    ''' list.
    ''' </summary>
    Private IdCalendrierValnenia As String = ""

    ''' <summary>
    ''' Incremented once for each attempted import of a Google event into a new appointment and each
    ''' attempted update of an existing one, whether or not it succeeded. Read it afterwards through
    ''' NbCalendrierValneniamodif.
    ''' </summary>
    Private m_NbCalendrierValneniamodif As Integer = 0


    'LES CHAMPS PRIVES
    Private LoginGmail As String
    Private PasswordGmail As String
    ''' <summary>
    ''' Guards TimerdebutSync_Tick so that the connection and the sync run on the first tick only.
    ''' </summary>
    Private mblnpremierpassage As Boolean = True
    ''' <summary>
    ''' Text log of the current run. The first timer tick creates it, and clicking the status label
    ''' writes it to a file. Every method that appends to it needs it to exist already.
    ''' </summary>
    Private StrDernierLogCalendrier As StringBuilder
    Private AuthToken As String
	''' <summary>
	''' The sync window defaults to today through three months ahead until Load replaces both bounds
	''' from the options. The host is asked to load this range, and Google events are listed over
	''' it.
	''' </summary>
	Private m_DateDebut As Date = Now.Date
	Private m_DateFin As Date = Now.Date.AddMonths(3)

	Private m_SchedulerStorage As SchedulerStorage
    Private m_auteur_en_cours As String

    ''' <summary>
    ''' Id that RechercheGmailEntry compares against. A Predicate takes no extra argument, so the
    ''' caller sets this field just before each tabIdGmailTraite.Find.
    ''' </summary>
    Private m_UrlRecherche As String

	Private aptCollection As New AppointmentBaseCollection

	Public mOptionsSynchroCalendrierGmail As OptionsSynchroCalendrierGmail
    ''' <summary>
    ''' Set by CreerCalendrierValneniaDansGmail. True means the calendar had to be inserted, which
    ''' makes the sync push every appointment and skip the Google-to-local pass.
    ''' </summary>
    Private mblnAgendaJusteCree As Boolean = False

	''' <summary>
	''' Google event ids already accounted for in this run, whether pushed or matched through the
	''' mapping. The Google pass skips any id found here. The list is recreated at the start of each
	''' sync.
	''' </summary>
	Private tabIdGmailTraite As List (Of String)

    'LES PROPRIETES
    Public StrNomCalendrierValnenia As String

    ''' <summary>
    ''' Writes the connection string into the application settings item at run time, so data access
    ''' that reads that setting afterwards uses the new value.
    ''' </summary>
    Public WriteOnly Property ConnexionSql() As String
        Set(ByVal Value As String)
            My.Settings.Item("Valnenia5ConnectionString") = Value
        End Set
    End Property
    Public Property NbCalendrierValneniamodif() As Integer
        Get
            Return m_NbCalendrierValneniamodif
        End Get
        Set
            m_NbCalendrierValneniamodif = Value
        End Set
    End Property

    ''' <summary>
    ''' The filter lists live in the options structure, which is held in a field. These setters
    ''' therefore change this instance's own options in place.
    ''' </summary>
    Public Property RessourcesValneniaASynchroniser() As List(Of String)
        Get
            Return mOptionsSynchroCalendrierGmail.RessourcesValneniaASynchroniser
        End Get
        Set(value As List(Of String))
            mOptionsSynchroCalendrierGmail.RessourcesValneniaASynchroniser = value
        End Set
    End Property

    ''' <summary>
    ''' A resource filter counts as active only when the list exists and has at least one entry. An
    ''' empty or missing list lets every appointment through.
    ''' </summary>
    Public ReadOnly Property isFiltreRessource As Boolean
        Get
            If mOptionsSynchroCalendrierGmail.RessourcesValneniaASynchroniser Is Nothing OrElse mOptionsSynchroCalendrierGmail.RessourcesValneniaASynchroniser.Count = 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Property CategoriesValneniaASynchroniser() As List(Of Integer)
        Get
            Return mOptionsSynchroCalendrierGmail.CategoriesValneniaASynchroniser
        End Get
        Set(value As List(Of Integer))
            mOptionsSynchroCalendrierGmail.CategoriesValneniaASynchroniser = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as isFiltreRessource: with no category ids configured, category filtering is off
    ''' and every appointment passes.
    ''' </summary>
    Public ReadOnly Property isFiltreCategories As Boolean
        Get
            If mOptionsSynchroCalendrierGmail.CategoriesValneniaASynchroniser Is Nothing OrElse mOptionsSynchroCalendrierGmail.CategoriesValneniaASynchroniser.Count = 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Optional. When it is set, the sync wraps its work in BeginUpdate and EndUpdate, and
    ''' EndUpdate runs in Finally, so the control is released even after an error.
    ''' </summary>
    Public mSchedulerControl As SchedulerControl = Nothing 'SchedulerControl
    Private strIdCalendrierValnenia As String = ""

    ''' <summary>
    ''' Holds the Google calendar id that CreerCalendrierValneniaDansGmail found or created. Every
    ''' event request in the sync targets it.
    ''' </summary>
    Public Property IdCalendrierValneniaGMAIL() As String
        Get
            Return strIdCalendrierValnenia
        End Get
        Set(value As String)
            strIdCalendrierValnenia = value
        End Set
    End Property

    Private rs As Google.GData.Client.RequestSettings
    ''' <summary>
    ''' Created by InitialiserConnexionGmail. Every Calendar request here goes through it, so it
    ''' must be connected before CreerCalendrierValneniaDansGmail runs.
    ''' </summary>
    Public service As CalendarService
    ''' <summary>
    ''' Read/write calendar scope. The sync needs write access because it inserts a calendar and
    ''' inserts, updates and deletes events.
    ''' </summary>
    Private Shared Scopes As String() = {CalendarService.Scope.Calendar}
    ''' <summary>
    ''' Besides naming the client, this is the Summary that CreerCalendrierValneniaDansGmail
    ''' searches for and creates. Changing it changes which calendar is synchronised.
    ''' </summary>
    Private Shared ApplicationName As String = "Valnenia"

    ''' <summary>
    ''' Loads the OAuth client secrets from client_secret.json in the current directory and
    ''' authorises under the fixed user key "user". Tokens are cached by a FileDataStore in
    ''' .credentials/Valnenia.json under the Personal folder. Calling .Result blocks the calling
    ''' thread until authorisation completes. On success the shared service is rebuilt. Any failure
    ''' is logged, shown in a message box and returns False, so StrDernierLogCalendrier must already
    ''' exist; the timer tick creates it first.
    ''' </summary>
    Private Function InitialiserConnexionGmail(StrLogin As String, StrPassWord As String) As Boolean
        Try

            Dim credential As UserCredential

            Using stream As New FileStream("client_secret.json", FileMode.Open, FileAccess.Read)
                Dim credPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
                credPath = System.IO.Path.Combine(credPath, ".credentials/Valnenia.json")

                ' With fullPath set to True, FileDataStore uses credPath as given instead of
                ' placing it under the application data folder.
                credential = GoogleWebAuthorizationBroker.AuthorizeAsync(GoogleClientSecrets.Load(stream).Secrets, Scopes, "user", CancellationToken.None, New FileDataStore(credPath, True)).Result
            End Using
            ' The credential is the HttpClientInitializer, so each request made through service
            ' carries the access token and refreshes it as needed.
            service = New CalendarService(New Google.Apis.Services.BaseClientService.Initializer() With {
				.HttpClientInitializer = credential,
				.ApplicationName = ApplicationName
			})

            Return True
        Catch ex As Google.GData.Client.InvalidCredentialsException
            StrDernierLogCalendrier.Append("<!> ERREUR : Erreur de connexion à votre compte gmail : " & ex.Message & vbCrLf)

            XtraMessageBox.Show("Erreur de connexion à votre compte gmail : " & ex.Message, "InitialiserConnexionGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Catch ex As Exception
            StrDernierLogCalendrier.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "InitialiserConnexionGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Tokens of the iCalendar RRULE text, shared by the parser and the builder below. SEPARATION
    ''' and EGAL are converted to Char for Split, so each must stay exactly one character long.
    ''' </summary>
    Private RRULE As String = "RRULE:"
    Private FREQ As String = "FREQ"
    Private COUNT As String = "COUNT"
    Private INTERVAL As String = "INTERVAL"
    Private BYDAY As String = "BYDAY"
    Private UNTIL As String = "UNTIL"
    Private EGAL As String = "="
    Private SEPARATION As String = ";"

    ''' <summary>
    ''' Parses one Google recurrence line into the appointment's RecurrenceInfo. Lines without
    ''' "RRULE:", such as EXDATE lines, are ignored. The range starts as NoEndDate, and COUNT or
    ''' UNTIL switches it. Keys are applied in the order they appear, so a later key overrides an
    ''' earlier one that sets the same property. Example: "RRULE:FREQ=WEEKLY;INTERVAL=2;BYDAY=MO,TU"
    ''' gives Weekly, Periodicity 2, WeekDays 6 and no end date. A parse error is shown and keeps
    ''' whatever fields were already set.
    ''' </summary>
    Public Sub GoogleRecurrenceToValnenia(ByRef _str As String, ByRef _App As Appointment)
        Try
            Dim strfreq As String = ""
            Dim strcount As String = ""
            Dim strinterval As String = ""
            Dim strByday As String = ""
            Dim strUNTIL As String = ""
            'RRULE:FREQ=WEEKLY;COUNT=3;INTERVAL=4;BYDAY=MO,TU;UNTIL=20070103"
            'RRULE:FREQ=DAILY;INTERVAL=10;COUNT=1

            If _str.Contains(RRULE) Then
                Dim strcustom As String = _str.Replace(RRULE, "")

                ' Splitting on ';' gives key=value parts; each part is split again on '=' into the
                ' key and its value.
                Dim arrayeg As String() = strcustom.Split(CType(SEPARATION, Char))
                _App.RecurrenceInfo.Range = RecurrenceRange.NoEndDate
                For Each item As String In arrayeg
                    Dim ar2 As String() = item.Split(CType(EGAL, Char))
                    Dim titre As String = ""
                    Dim valeur As String = ""
                    If ar2.Count <> 0 Then
                        titre = ar2(0)

                        Select Case titre


                            Case Is = FREQ
                                strfreq = ar2(1)
                                Select Case strfreq
                                    Case = "DAILY"
                                        ' DAILY also sets every weekday, so a leftover WeekDays
                                        ' value does not restrict a daily pattern. A BYDAY that
                                        ' comes later in the rule still replaces it.
                                        _App.RecurrenceInfo.Type = RecurrenceType.Daily
                                        _App.RecurrenceInfo.WeekDays = WeekDays.EveryDay
                                    Case = "HOURLY"
                                        _App.RecurrenceInfo.Type = RecurrenceType.Hourly
                                    Case = "MINUTELY"
                                        _App.RecurrenceInfo.Type = RecurrenceType.Minutely
                                    Case = "MONTHLY"
                                        _App.RecurrenceInfo.Type = RecurrenceType.Monthly
                                        ' WeekOfMonth None selects the day-of-month form of a
                                        ' monthly pattern rather than a week-of-month one.
                                        _App.RecurrenceInfo.WeekOfMonth = WeekOfMonth.None
                                    Case = "WEEKLY"
                                        _App.RecurrenceInfo.Type = RecurrenceType.Weekly
                                    Case = "YEARLY"
                                        _App.RecurrenceInfo.Type = RecurrenceType.Yearly
                                End Select
                            Case Is = COUNT
                                strcount = ar2(1)
                                ' COUNT both sets the number of occurrences and switches the range
                                ' to OccurrenceCount. A non-numeric value throws into the Catch.
                                _App.RecurrenceInfo.OccurrenceCount = CType(strcount, Integer)
                                _App.RecurrenceInfo.Range = RecurrenceRange.OccurrenceCount

                            Case Is = UNTIL
                                strUNTIL = ar2(1) ' = "20160107"
                                ' UNTIL is read as yyyyMMdd from its first eight characters, so a
                                ' trailing time part is dropped. For example, "20160107" becomes
                                ' the month/day/year text "01/07/2016", which CType then converts.
                                Dim yyyy As String = strUNTIL.Substring(0, 4)
                                Dim Mois As String = strUNTIL.Substring(yyyy.Length, 2)
                                Dim Jour As String = strUNTIL.Substring(yyyy.Length + Mois.Length, 2)
                                Dim Datefin As Date = CType(Mois & "/" & Jour & "/" & yyyy, Date)
                                _App.RecurrenceInfo.End = Datefin
                                _App.RecurrenceInfo.Range = RecurrenceRange.EndByDate

                            Case Is = INTERVAL
                                strinterval = ar2(1)
                                _App.RecurrenceInfo.Periodicity = CType(strinterval, Integer)

                            Case Is = BYDAY
                                strByday = ar2(1)
                                ' Each day code adds its WeekDays flag: SU 1, MO 2, TU 4, WE 8, TH
                                ' 16, FR 32, SA 64. For example, "MO,WE,FR" gives 2 + 8 + 32 = 42.
                                ' Codes with an ordinal prefix such as "1MO" match no case and add
                                ' nothing.
                                Dim total As Integer = 0
                                For Each strtr As String In ar2(1).Split(CType(",", Char))
                                    Select Case strtr
                                        Case Is = "MO"
                                            total = total + 2
                                        Case Is = "TU"
                                            total = total + 4
                                        Case Is = "WE"
                                            total = total + 8
                                        Case Is = "TH"
                                            total = total + 16
                                        Case Is = "FR"
                                            total = total + 32
                                        Case Is = "SA"
                                            total = total + 64
                                        Case Is = "SU"
                                            total = total + 1
                                    End Select
                                Next
                                _App.RecurrenceInfo.WeekDays = CType(total, WeekDays)
                        End Select
                    End If
                Next
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "GoogleRecurrenceToValnenia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one RRULE line from the appointment's RecurrenceInfo, in the fixed order FREQ, COUNT
    ''' (only for an OccurrenceCount range), INTERVAL, BYDAY, then UNTIL (only for an EndByDate
    ''' range). Example: Weekly, Periodicity 2, Monday and Tuesday, with 3 occurrences, gives
    ''' "RRULE:FREQ=WEEKLY;COUNT=3;INTERVAL=2;BYDAY=TU,MO". It uses the same day flags as
    ''' GoogleRecurrenceToValnenia. On an error the message is shown and the event's recurrence
    ''' stays as it was.
    ''' </summary>
    Public Sub ValneniaRecurrenceToGoogle(ByRef _App As Appointment, ByRef _Event As Google.Apis.Calendar.v3.Data.Event)
        Try
            Dim strfreq As String = ""
            Dim strcount As String = ""
            Dim strinterval As String = ""
            Dim strByday As String = ""
            Dim strUNTIL As String = ""
            'RRULE:FREQ=WEEKLY;COUNT=3;INTERVAL=4;BYDAY=MO,TU;UNTIL=20070103"
            'RRULE:FREQ=DAILY;INTERVAL=10;COUNT=1

            Dim rr As RecurrenceInfo = _App.RecurrenceInfo
            Dim valchainereturn As String = RRULE

            valchainereturn = valchainereturn & FREQ & EGAL
            Select Case rr.Type
                Case = RecurrenceType.Daily
                    valchainereturn = valchainereturn & ("DAILY")
                Case = RecurrenceType.Hourly
                    valchainereturn = valchainereturn & ("HOURLY")
                Case = RecurrenceType.Minutely
                    valchainereturn = valchainereturn & ("MINUTELY")
                Case = RecurrenceType.Monthly
                    valchainereturn = valchainereturn & ("MONTHLY")
                Case = RecurrenceType.Weekly
                    valchainereturn = valchainereturn & ("WEEKLY")
                Case = RecurrenceType.Yearly
                    valchainereturn = valchainereturn & ("YEARLY")
            End Select
            valchainereturn = valchainereturn & SEPARATION

            If rr.Range = RecurrenceRange.OccurrenceCount Then valchainereturn = valchainereturn & COUNT & EGAL & CStr(rr.OccurrenceCount) & SEPARATION

            valchainereturn = valchainereturn & INTERVAL & EGAL & CStr(rr.Periodicity) & SEPARATION

            Dim strr As String = ""
            ' The WeekDays flags are removed from the highest (SA = 64) down to SU = 1, so the
            ' days come out in that order. For 42: take 32 for "FR," leaving 10, then 8 for "WE,"
            ' leaving 2, then 2 for "MO,", giving "FR,WE,MO".
            Dim intervaleday As Integer = CInt(rr.WeekDays)

            If Not intervaleday < 64 Then
                intervaleday = intervaleday - 64
                strr = strr & "SA,"
            End If
            If Not intervaleday < 32 Then
                intervaleday = intervaleday - 32
                strr = strr & "FR,"
            End If
            If Not intervaleday < 16 Then
                intervaleday = intervaleday - 16
                strr = strr & "TH,"
            End If
            If Not intervaleday < 8 Then
                intervaleday = intervaleday - 8
                strr = strr & "WE,"
            End If
            If Not intervaleday < 4 Then
                intervaleday = intervaleday - 4
                strr = strr & "TU,"
            End If
            If Not intervaleday < 2 Then
                intervaleday = intervaleday - 2
                strr = strr & "MO,"
            End If
            If Not intervaleday < 1 Then
                intervaleday = intervaleday - 1
                strr = strr & "SU,"
            End If
            ' Drops the trailing comma. With no day flag set the string is empty and Remove(-1)
            ' throws, so the Catch shows the error and no recurrence is written.
            strr = strr.Remove(strr.Length - 1)

            valchainereturn = valchainereturn & BYDAY & EGAL & strr

            ' UNTIL is written as a date only, in yyyyMMdd, which is the form the parser reads
            ' back.
            If rr.Range = RecurrenceRange.EndByDate Then valchainereturn = valchainereturn & SEPARATION & UNTIL & EGAL & Format(rr.End, "yyyyMMdd")
            ' An event with no recurrence yet receives a one-element list holding the new rule.
            If _Event.Recurrence Is Nothing Then
                _Event.Recurrence = New String() {valchainereturn}
            Else
                _Event.Recurrence = CType(CObj(valchainereturn), IList(Of String))
            End If

        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "GoogleRecurrenceToValnenia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Recherche le calendrier Valnenia dans Gmail et le crée s'il n'existe pas
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreerCalendrierValneniaDansGmail() As Boolean
        Try

            ' Scans the calendar list from one CalendarList request. The first entry whose Summary
            ' equals ApplicationName is taken, and its Id becomes the target of every later event
            ' request.
            Dim Listrequete As CalendarListResource.ListRequest = service.CalendarList.List()
            Dim calendarList As CalendarList = Listrequete.Execute()
            For Each Calendrier As CalendarListEntry In calendarList.Items
                IdCalendrierValnenia = Calendrier.Summary
                If IdCalendrierValnenia.Equals(ApplicationName) Then
                    'TROUVE'
                    mblnAgendaJusteCree = False
                    strIdCalendrierValnenia = Calendrier.Id
                    Return True
                End If
            Next

			'Il faut le créer'
			mblnAgendaJusteCree = True

			Dim addedCalendar As CalendarListEntry = New CalendarListEntry
			addedCalendar.AccessRole = "owner"
			addedCalendar.Id = ApplicationName
			addedCalendar.Summary = "Valnenia"
			addedCalendar.TimeZone = "Europe/Paris"
			addedCalendar.ColorId = "#705770"
			addedCalendar.Kind = "calendar#calendarListEntry"
			addedCalendar.Description = "TEST"
			addedCalendar.Location = "https://accounts.google.com/o/oauth2/v2/auth?redirect_uri=https%3A%2F%2Fdevelopers.google.com%2Foauthplayground&prompt=consent&response_type=code&client_id=VOTRE_CLIENT_ID.apps.googleusercontent.com&scope=https%3A%2F%2Fwww.googleapis.com%2Fauth%2Fcalendar&access_type=offline"
			addedCalendar.Primary = True

			Dim CalendarRequestListe As EventsResource.ListRequest = service.Events.List("Primary")
            CalendarRequestListe.TimeMin = Now()
            CalendarRequestListe.ShowDeleted = False
            CalendarRequestListe.SingleEvents = True
            CalendarRequestListe.MaxResults = 10
            CalendarRequestListe.OrderBy = EventsResource.ListRequest.OrderByEnum.StartTime

            Dim calendrierToCreate As New Calendar
            calendrierToCreate.Summary = "Valnenia"

            ' Only the Summary is set on the calendar being inserted, and the id Google returns is
            ' kept in strIdCalendrierValnenia. mblnAgendaJusteCree is already True at this point,
            ' so a successful insert makes the sync push every appointment.
            Dim calendarInsertRequest As CalendarsResource.InsertRequest = service.Calendars.Insert(calendrierToCreate)

            Try
                calendrierToCreate = calendarInsertRequest.Execute()
                strIdCalendrierValnenia = calendrierToCreate.Id
                Return True
            Catch ex1 As Exception
                ' A failed insert is logged but not shown. Returning False makes the sync stop
                ' before any appointment is touched.
                StrDernierLogCalendrier.Append("<!> ERREUR : Impossible de créer l'agenda [" & StrNomCalendrierValnenia & "]" & vbCrLf)
                Return False
            End Try

        Catch ex As Exception
            StrDernierLogCalendrier.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "CreerCalendrierValneniaDansGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Créer les rdv gmail sur le calendrier Valnenia
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SynchroniserCalendrierAvecGmail() As Boolean
        'Charger la liste des catégories'
        Try
            ' The categories table is reloaded on each run and turned into a lookup with an extra
            ' row, Id 0 labelled "Aucune". Constraints and the auto-increment and unique settings
            ' are dropped first so that row can be added by hand. The primary key is then set
            ' again because FindById, used by CreateEventEntry, UpdateEventEntry and AreEqual,
            ' needs it.
            Me.RendezvouS_CATEGORIESTableAdapter1.Fill(Me.Dst_RDV1.RENDEZVOUS_CATEGORIES)

            'Supprimer les constraintes de la table'
            Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.Constraints.Clear()
            Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.Columns("Id").AutoIncrement = False
            Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.Columns("Id").Unique = False

            'Ajouter la ligne vide au début'
            Dim nrow As Dst_RDV.RENDEZVOUS_CATEGORIESRow = Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.NewRENDEZVOUS_CATEGORIESRow
            nrow.Id = 0
            nrow.Libelle = "Aucune"
            Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.Rows.Add(nrow)

            Dim keys(0) As DataColumn
            keys(0) = Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.Columns("Id")
            Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.PrimaryKey = keys

            StrDernierLogCalendrier.Append("DEBUT de la synchronisation : " & Now & vbCrLf)

            If mSchedulerControl IsNot Nothing Then
                mSchedulerControl.BeginUpdate()
            End If

            ' The host loads its appointments for the window into m_SchedulerStorage. Both loops
            ' below work only on what it loaded, and FillDataNormal in Finally asks the host to
            ' restore its usual data.
            RaiseEvent FillDataSourceSelonDate(m_DateDebut, m_DateFin)
            'RECHERCHER LE CALENDRIER' SI IL NE LE TROUVE PAS IL LE CREE'
            StrDernierLogCalendrier.Append("Recherche du calendrier [" & StrNomCalendrierValnenia & "] dans Gmail" & vbCrLf)

            lblInfosActionContacts.Refresh()

            ' The calendar has to be resolved before either loop runs, since every later request
            ' uses strIdCalendrierValnenia. This call also sets mblnAgendaJusteCree, which picks
            ' the scenario below.
            If Not CreerCalendrierValneniaDansGmail() Then
                ' The status label shows the finished text even on this failure, so the user can
                ' click it and read the log that explains why.
                lblInfosActionContacts.Text = "Synchronisation terminée (Cliquez ici pour visualiser le rapport)"
                lblInfosActionContacts.Refresh()
                Return False
            End If

            ' The whole sync runs on the thread that handles the timer tick. The explicit Refresh
            ' calls repaint the label and progress bar between steps, and Sleep(0) only yields the
            ' rest of the time slice.
            ProgressBarControl_GmailCalendrier.EditValue = 0
            Thread.Sleep(0)

            ' Appointments whose mapped Google event has disappeared. They are collected here and
            ' handled after the loop, so the appointment collection is not changed while it is
            ' being enumerated.
            Dim tabIdValneniaAsupprimer As New List(Of Appointment)
			tabIdGmailTraite = New List (Of String)

			' The filter flags are read once, so every appointment is tested against the same
			' settings for the whole run.
			Dim blnFiltreRessourceActif As Boolean = isFiltreRessource
            Dim blnFiltreCategorieActif As Boolean = isFiltreCategories

            ' Scenario for a freshly created calendar: every appointment that passes the filters
            ' is pushed to Google and mapped. The Gmail-to-Valnenia pass is skipped because the
            ' new calendar has nothing to import.
            If mblnAgendaJusteCree Then
                'Scenario de suppression dans Valnenia et création de tous les RDVs '
                Dim itrdv As Integer = 1
                ProgressBarControl_GmailCalendrier.Properties.Maximum = m_SchedulerStorage.Appointments.Count
                lblInfosActionContacts.Text = "Synchronisation du calendrier Gmail et Valnenia"

                lblInfosActionContacts.Refresh()

                For Each apt As Appointment In m_SchedulerStorage.Appointments.Items
                    ' Appointments that fail a filter, and recurring ones when recurring items are
                    ' excluded, jump to res. The progress bar therefore still advances once per
                    ' appointment.
                    If blnFiltreRessourceActif Then
                        'Filtre sur une pltforme
                        If Not TestSiRdvTraiteRessources(apt) Then
                            GoTo res
                        End If
                    End If
                    If blnFiltreCategorieActif Then
                        'Filtre sur une catégories de rdv
                        If Not TestSiRdvTraiteCategories(apt) Then
                            GoTo res
                        End If
                    End If


                    If apt.IsRecurring And mOptionsSynchroCalendrierGmail.mblnNePasTraiterReccurent Then
                        GoTo res
                    End If

                    StrDernierLogCalendrier.Append(String.Format("Vérification Valnenia {0}", apt.Subject) & vbCrLf)

                    Try
                        ' CreateEventEntry inserts the event and returns Google's copy. Its Id is
                        ' stored in the mapping and marked as handled, which also keeps the event
                        ' out of the Google pass.
                        Dim EventAajouter As [Event] = CreateEventEntry(apt)
                        SetGoogleId(apt, EventAajouter)

						tabIdGmailTraite.Add (EventAajouter.Id)

						StrDernierLogCalendrier.Append("     => AJOUT dans Gmail" & vbCrLf)

					Catch ex As Exception
                        StrDernierLogCalendrier.Append(ex.Message & vbCrLf)
                    End Try
res:
                    ProgressBarControl_GmailCalendrier.EditValue = itrdv
                    ProgressBarControl_GmailCalendrier.Refresh()
                    Thread.Sleep(0)
                    itrdv = itrdv + 1
                Next
            Else
                Dim itrdv As Integer = 1
                ProgressBarControl_GmailCalendrier.Properties.Maximum = m_SchedulerStorage.Appointments.Count
                lblInfosActionContacts.Text = "Synchronisation des évènements Valnenia"
                lblInfosActionContacts.Refresh()

                'On boucle par tous les rdvs Valnenia (Nouveau, a supprimer, a modifier)
                For Each apt As Appointment In m_SchedulerStorage.Appointments.Items
                    ' In the normal scenario, an appointment that fails a filter loses its mapping
                    ' row. Its Google event is then absent from tabIdGmailTraite but still carries
                    ' "OI", so the Google pass further down deletes it when it falls in the
                    ' window.
                    If blnFiltreRessourceActif Then
                        'Filtre sur une plateforme
                        If Not TestSiRdvTraiteRessources(apt) Then
                            SupprimerCetEventdeGmailCalendar(CType(apt.CustomFields.Item("Id"), Integer))
                            GoTo res2
                        End If
                    End If
                    If blnFiltreCategorieActif Then
                        'Filtre sur une catégorie de rdv
                        If Not TestSiRdvTraiteCategories(apt) Then
                            SupprimerCetEventdeGmailCalendar(CType(apt.CustomFields.Item("Id"), Integer))
                            GoTo res2
                        End If
                    End If

                    If apt.IsRecurring And mOptionsSynchroCalendrierGmail.mblnNePasTraiterReccurent Then
                        GoTo res2
                    End If

                    StrDernierLogCalendrier.Append(String.Format("Vérification Valnenia {0}", apt.Subject) & vbCrLf)

                    ' Looks up the stored Google id for this appointment's database Id. An empty
                    ' result means the appointment was never pushed.
                    Dim GoogleId As String = Me.IdGmailDuRdvValnenia(CType(apt.CustomFields.Item("Id"), Integer))

                    ' String.Compare returns a nonzero value when the stored id differs from "",
                    ' and VB converts that to True, so this branch handles mapped appointments.
                    If String.Compare(GoogleId, "") Then
                        'TROUVE DANS GMAIL => VERIFIER SI MODIFICATION DU COTE VALNENIA OU GMAIL'
                        'RECUPERER L'EVENT DE GMAIL'
                        Dim googleEntry As [Event] = GetGoogleEvent(GoogleId)

                        ' Nothing here also covers a failed listing, because GetGoogleEvent
                        ' returns Nothing on any request error. In either case the appointment
                        ' goes to the deletion list.
                        If googleEntry IsNot Nothing Then
                            'Le rendez vous Valnenia est déjà présent sur google '
                            tabIdGmailTraite.Add(googleEntry.Id)

							'REGARDER SI LES EVENTS SONT EQUIVALENTS'
							If Not AreEqual(apt, googleEntry) Then
                                ' Only pairs that differ are compared by age. QuelEstPlusRecent
                                ' decides which side overwrites the other, and Pareil leaves both
                                ' untouched.
                                Select Case QuelEstPlusRecent(apt, googleEntry)
                                    Case Is = TypeComparaisonRecent.Gmail
                                        UpdateValneniaAppointment(apt, googleEntry)
                                        StrDernierLogCalendrier.Append("     => MAJ dans Valnenia" & vbCrLf)
                                    Case Is = TypeComparaisonRecent.Valnenia
                                        UpdateEventEntry(googleEntry, apt)
                                        StrDernierLogCalendrier.Append("     => MAJ dans Gmail" & vbCrLf)
                                    Case Is = TypeComparaisonRecent.Pareil
                                        'Do nothing'
                                End Select
                            End If
						Else
							'LE RDV EST PRESENT DANS VALNENIA MAIS PLUS DANS GOOGLE'
							tabIdValneniaAsupprimer.Add(apt)
                            ' The log line is written only when deletions are allowed. The
                            ' appointment is queued either way, and the choice of what to do with
                            ' it is made after the loop.
                            If Not mOptionsSynchroCalendrierGmail.blnJAMAISsupprimerDansValnenia Then
                                StrDernierLogCalendrier.Append("     => SUPPR dans Valnenia" & vbCrLf)
                            End If
                        End If
					Else
						'LE RDV N'EXISTE PAS SUR GMAIL'
						Try
							' An unmapped appointment is pushed as a new event, and the mapping
							' records the id Google assigned to it.
							Dim _Event As [Event] = CreateEventEntry(apt)

							If _Event IsNot Nothing Then
								SetGoogleId(apt, _Event)

								tabIdGmailTraite.Add(_Event.Id)

								StrDernierLogCalendrier.Append("     => AJOUT dans Gmail" & vbCrLf)

							End If
                        Catch ex As Exception
                            StrDernierLogCalendrier.Append(ex.Message & vbCrLf)
                        End Try
                    End If
res2:
                    ProgressBarControl_GmailCalendrier.EditValue = itrdv
                    ProgressBarControl_GmailCalendrier.Refresh()
                    Thread.Sleep(0)
                    itrdv = itrdv + 1
                Next


                'SUPPRESSION DES RDVs VALNENIA DANS GMAIL'
                lblInfosActionContacts.Text = "Supression des évènements Valnenia"
				lblInfosActionContacts.Refresh()
				' When deletion is allowed, the appointments are removed locally. Otherwise only
				' their mapping rows go, so the next run sees them as unmapped and pushes them
				' again as new events.
				If Not mOptionsSynchroCalendrierGmail.blnJAMAISsupprimerDansValnenia Then
					For Each aptaSupprimer As Appointment In tabIdValneniaAsupprimer
						aptaSupprimer.Delete()
					Next
                Else
                    'ON DOIT SUPPRIMER LA CROIX DE GMAIL SI IL RESTE'
                    For Each aptaSupprimer As Appointment In tabIdValneniaAsupprimer
                        SupprimerCetEventdeGmailCalendar(CType(aptaSupprimer.CustomFields.Item("Id"), Integer))
                    Next
                End If

                ProgressBarControl_GmailCalendrier.EditValue = 0
                lblInfosActionContacts.Text = "Synchronisation des évènements Gmail"
                lblInfosActionContacts.Refresh()

                ' Lists the calendar over the same window. Ids handled above are skipped, so only
                ' events this run neither matched nor created are processed.
                Dim gmailCalendar As Events = GetGoogleCalendarEntries(m_DateDebut, m_DateFin)

                Dim indexGmail As Integer = 1

                'on boucle sur tous les events de Gmail'
                ProgressBarControl_GmailCalendrier.Properties.Maximum = gmailCalendar.Items.Count

                For Each entry As [Event] In gmailCalendar.Items

                    ' Google events with recurrence lines are skipped when the option excludes
                    ' recurring items, matching the local loop.
                    If entry.Recurrence IsNot Nothing And mOptionsSynchroCalendrierGmail.mblnNePasTraiterReccurent Then
                        GoTo res3
                    End If

                    'SI PAS TROUVE DANS VALNENIA '
                    'SI TROUVE:
                    'LE SUPPRIMER DE GMAIL SI IL VIENT DE VALNENIA'
                    'SINON L'AJOUTER A VALNENIA
                    m_UrlRecherche = entry.Id
                    Dim str As String = tabIdGmailTraite.Find(New Predicate(Of String)(AddressOf RechercheGmailEntry))

                    ' Find returns Nothing when no handled id equals m_UrlRecherche, meaning the
                    ' event was neither matched nor created in the local pass.
                    If tabIdGmailTraite.Find(New Predicate(Of String)(AddressOf RechercheGmailEntry)) Is Nothing Then
                        'NON TROUVE'
                        StrDernierLogCalendrier.Append(String.Format("Vérification Gmail {0}", entry.Summary) & vbCrLf)

                        Dim IdValnenia As String = Me.GetValneniaId(entry)
                        ' An "OI" property marks an event pushed from here whose appointment is
                        ' gone, unmapped or filtered out, so the event is deleted from Google. An
                        ' event without that property was created in Google and is imported.
                        If Not IdValnenia Is Nothing Then
                            'LE RDV GMAIL A ETE CREE A PARTIR DE VALNENIA MAIS IL EST SUPPRIME DANS VALNENIA'
                            'ON SUPPRIME DE GMAIL'
                            'SUPPRIMER CET EVENT'
                            StrDernierLogCalendrier.Append("     => SUPPR dans Gmail" & vbCrLf)
                            service.Events.Delete(strIdCalendrierValnenia, entry.Id).Execute()
                        Else
                            'LE RDV GMAIL A ETE CREE A PARTIR DE GMAIL ET IL EST NOUVEAU'
                            'ON AJOUTE A VALNENIA'
                            StrDernierLogCalendrier.Append("     => AJOUT dans Valnenia" & vbCrLf)

                            Me.CreateValneniaAppointment(entry)
                        End If
                        tabIdGmailTraite.Add(entry.Id)
                    End If

res3:

                    ProgressBarControl_GmailCalendrier.EditValue = indexGmail
                    ProgressBarControl_GmailCalendrier.Refresh()
                    Thread.Sleep(0)
                    indexGmail = indexGmail + 1
                Next

            End If

            lblInfosActionContacts.Text = "Synchronisation terminée (Cliquez ici pour visualiser le rapport)"
            lblInfosActionContacts.Refresh()

            ' The host saves the storage, committing the appointments imported, updated and
            ' deleted above.
            RaiseEvent EnregistrerDataSource()

            StrDernierLogCalendrier.Append("FIN de la synchronisation : " & Now & vbCrLf)

            Return True
        Catch ex As Exception
            StrDernierLogCalendrier.Append("<!> ERREUR : " & ex.Message & vbCrLf)
            XtraMessageBox.Show(ex.Message, "SynchroniserCalendrierAvecGmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Runs on success and failure alike, so the host always reloads its normal data and
            ' the control's update lock is released.
            RaiseEvent FillDataNormal()
            If mSchedulerControl IsNot Nothing Then
                mSchedulerControl.EndUpdate()
            End If
        End Try
    End Function


    Public Event EnregistrerDataSource()
    Public Event FillDataSourceSelonDate(Datedebut As System.DateTime, Datefin As System.DateTime)

    Public Event FillDataNormal()

    ''' <summary>
    ''' Predicate for List.Find. It does a case-sensitive String.Compare against m_UrlRecherche,
    ''' which the caller sets before each Find.
    ''' </summary>
    Private Function RechercheGmailEntry(ByVal urlEntry As String) As Boolean
        If String.Compare(urlEntry, m_UrlRecherche) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Imports one Google event as a new appointment: a Pattern appointment when the event has
    ''' recurrence lines, otherwise a Normal one. A date-only start marks the appointment all-day,
    ''' and with neither a date nor a time the start falls back to today. Recurring events take
    ''' their extent from the rule instead of End, and their RecurrenceInfo.Start is the current
    ''' time. Returns Nothing after showing any error.
    ''' </summary>
    Private Function CreateValneniaAppointment(ByVal entry As [Event]) As Appointment

        Try

            Dim apt As Appointment
            If entry.Recurrence Is Nothing Then
                apt = m_SchedulerStorage.CreateAppointment(AppointmentType.Normal)
            Else
                apt = m_SchedulerStorage.CreateAppointment(AppointmentType.Pattern)
            End If
            With apt
                .Subject = entry.Summary

                If entry.Start.Date IsNot Nothing Then
                    .Start = CType(entry.Start.Date, Date)
                    .AllDay = True
                ElseIf entry.Start.DateTime.HasValue Then
                    .Start = entry.Start.DateTime.Value
                Else
                    .Start = Now.Date
                End If
                If mOptionsSynchroCalendrierGmail.BlnUtiliserDescriptionPourInfoValnenia Then
                    .Description = entry.Description
                End If

                ' Location is a String, so Count is its number of characters. A non-empty location
                ' is copied; otherwise "" is stored.
                If entry.Location IsNot Nothing AndAlso entry.Location.Count > 0 Then
                    apt.Location = entry.Location
                Else
                    apt.Location = ""
                End If
                If entry.Recurrence IsNot Nothing Then
                    For Each item As String In entry.Recurrence
                        GoogleRecurrenceToValnenia(item, apt)
                    Next
                    apt.RecurrenceInfo.Start = Now
                Else
                    If entry.End.Date IsNot Nothing Then
                        .End = CType(entry.End.Date, Date)
                        .AllDay = True
                    ElseIf entry.End.DateTime.HasValue Then
                        .End = entry.End.DateTime.Value
                    Else
                        .End = Now.Date.AddDays(1)
                    End If
                End If
                ' With Moi the imported appointment is assigned to the current user's resource.
                ' Aucune leaves the resource as created.
                Select Case mOptionsSynchroCalendrierGmail.LoginRessourceDefaut
                    Case Is = TypeRessourcedefaut.Aucune
                    Case Is = TypeRessourcedefaut.Moi
                        .ResourceId = m_auteur_en_cours
                End Select
            End With

            ' The appointment is added and the host saves it before GetRow, so that the backing
            ' row carries its database Id. The mapping is stored under that Id.
            m_SchedulerStorage.Appointments.Add(apt)
            RaiseEvent EnregistrerDataSource()
            'Enregistrer l'ID gmail
            Dim StrId As Integer = CType(apt.GetRow(m_SchedulerStorage).Item("Id"), Integer)

            ' The mapping is written under the database Id read back from the saved row, so the
            ' next run treats this appointment as already mapped.
            Me.IdGmailDuRdvValnenia(StrId) = entry.Id

            'updated value
            apt.CustomFields.Item("DateModif") = entry.Updated
            If mOptionsSynchroCalendrierGmail.BlnMoiAuteurNouveauxEvents Then
                apt.CustomFields.Item("Auteur") = m_auteur_en_cours
            End If

			If entry.Reminders IsNot Nothing AndAlso entry.Reminders.Overrides IsNot Nothing Then
				Dim lstRdvGoogleRappel As List(Of EventReminder) = entry.Reminders.Overrides
				Dim RdvGoogleRappel As EventReminder
				For Each RdvGoogleRappel In lstRdvGoogleRappel
					Dim Rappel As Reminder

					Dim mintervallerappel As Integer = RdvGoogleRappel.Minutes

					'CALCUL DES JOURS DES HEURES ET DES MINUTES '
					Dim mintervallerappelJour As Integer = 0
					Dim mintervallerappelHeure As Integer = 0
					Dim mintervallerappelMinute As Integer = 0

					' Minutes are split into days, hours and minutes for the TimeSpan. Example:
					' 1500 minutes gives 1 day with 60 left. Since 60 is not greater than 60,
					' hours stay 0 and minutes 60, and TimeSpan(1, 0, 60, 0) is 1 day 1 hour. 90
					' minutes gives 1 hour 30. Each override becomes its own reminder.
					If mintervallerappel > 60 * 24 Then
						'CALCUL DES JOURS'
						mintervallerappelJour = CInt(Math.Truncate(mintervallerappel / (60 * 24)))
						mintervallerappel = mintervallerappel Mod (60 * 24)
					End If
					If mintervallerappel > 60 Then
						'CALCUL DES HEURES'
						mintervallerappelHeure = CInt(Math.Truncate(mintervallerappel / 60))
						mintervallerappel = mintervallerappel Mod 60
					End If

					mintervallerappelMinute = mintervallerappel

					Rappel = apt.CreateNewReminder()
					Rappel.TimeBeforeStart = New TimeSpan(mintervallerappelJour, mintervallerappelHeure, mintervallerappelMinute, 0)
					apt.Reminders.Add(Rappel)

				Next RdvGoogleRappel
			End If

			' "private" and "confidential" take IdCategoriePriveeParDefaut unless it is -1; any
			' other visibility gives label 0. With no visibility the label is left as created.
			If Not entry.Visibility Is Nothing Then
				Select Case entry.Visibility
					Case = "public"
						'APPARAITRE'
						apt.LabelId = 0
					Case = "private", "confidential"
						'PRIVE'
						If Not mOptionsSynchroCalendrierGmail.IdCategoriePriveeParDefaut = -1 Then
							apt.LabelId = mOptionsSynchroCalendrierGmail.IdCategoriePriveeParDefaut
						Else
							apt.LabelId = 0
						End If
					Case Else
						apt.LabelId = 0
				End Select
			End If
            ' Status starts at 2 and is refined from transparency and status: transparent with
            ' confirmed gives 0, tentative gives 1 on either transparency, and opaque with
            ' confirmed gives 2. Cancelled or missing values keep 2. This reverses the mapping in
            ' CreateEventEntry.
            apt.StatusId = 2
            Select Case entry.Transparency
                Case = "transparent"
                    Select Case entry.Status
                        Case = "cancelled"
                            'Ré interpretation
                        Case = "confirmed"
                            apt.StatusId = 0
                        Case = "tentative"
                            apt.StatusId = 1
                    End Select

                Case = "opaque"
                    Select Case entry.Status
                        Case = "cancelled"
                            'Ré interpretation
                        Case = "confirmed"
                            apt.StatusId = 2
                        Case = "tentative"
                            apt.StatusId = 1
                    End Select
            End Select
            Return apt

        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "CreateValneniaAppointment", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        Finally
            ' Counted even when the import failed and Nothing is returned.
            m_NbCalendrierValneniamodif += 1
        End Try
    End Function

    ''' <summary>
    ''' Overwrites an existing appointment from its Google event when Google is the newer side. The
    ''' description is copied only when BlnUtiliserDescriptionPourInfoValnenia is off. The mapping,
    ''' DateModif, reminders, label and status are refreshed from the event.
    ''' </summary>
    Private Sub UpdateValneniaAppointment(ByVal apt As Appointment, ByVal entry As [Event])
        Try
            With apt

                .Subject = entry.Summary.ToString
                ' Uses the timed value when Google provides one and otherwise converts the all-day
                ' date string with CDate.
                .Start = If(entry.Start.DateTime, CDate(entry.Start.Date))
                .End = If(entry.End.DateTime, CDate(entry.End.Date))
                If Not mOptionsSynchroCalendrierGmail.BlnUtiliserDescriptionPourInfoValnenia Then
                    .Description = entry.Description
                End If

                If entry.Location IsNot Nothing AndAlso entry.Location.Count > 0 Then
                    apt.Location = entry.Location
                Else
                    apt.Location = ""
                End If
                'Enregistrer l'Id
                Me.IdGmailDuRdvValnenia(CType(apt.CustomFields.Item("Id"), Integer)) = entry.Id
				'updated value

				apt.CustomFields.Item("DateModif") = entry.Updated

				'UPDATE REMINDERS'
				If entry.Reminders IsNot Nothing AndAlso Not entry.Reminders.Overrides Is Nothing Then
					' Existing reminders are replaced by one reminder built from the first
					' override, in minutes. When Google has no overrides, every local reminder is
					' removed.
					.Reminders.Clear()
					Dim RdvValneniaRappel As Reminder
					RdvValneniaRappel = apt.CreateNewReminder()
					RdvValneniaRappel.TimeBeforeStart = New TimeSpan(0, 0, entry.Reminders.Overrides(0).Minutes, 0)
					apt.Reminders.Add(RdvValneniaRappel)

				Else
					.Reminders.Clear()
				End If

				' Same visibility-to-label and status mapping as CreateValneniaAppointment, except
				' that a missing visibility or transparency leaves the current value instead of
				' resetting it.
				If Not entry.Visibility Is Nothing Then
					Select Case entry.Visibility
						Case = "public"
							'APPARAITRE'
							apt.LabelId = 0
						Case = "private", "confidential"
							'PRIVE'
							If Not mOptionsSynchroCalendrierGmail.IdCategoriePriveeParDefaut = -1 Then
								apt.LabelId = mOptionsSynchroCalendrierGmail.IdCategoriePriveeParDefaut
							Else
								apt.LabelId = 0
							End If
						Case Else
							apt.LabelId = 0
					End Select
				End If
				'UPDATE STATUS'
				Select Case entry.Transparency
					Case = "transparent"
						Select Case entry.Status
							Case = "cancelled"
								'Ré interpretation
							Case = "confirmed"
								apt.StatusId = 0
							Case = "tentative"
								apt.StatusId = 1
						End Select

					Case = "opaque"
						Select Case entry.Status
							Case = "cancelled"
								'Ré interpretation
							Case = "confirmed"
								apt.StatusId = 2
							Case = "tentative"
								apt.StatusId = 1
						End Select
				End Select

			End With


        Catch ex As Exception

            XtraMessageBox.Show(ex.Message, "UpdateValneniaAppointment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' As in CreateValneniaAppointment, the counter increases whether or not the update
            ' succeeded.
            m_NbCalendrierValneniamodif += 1
        End Try
    End Sub

    ''' <summary>
    ''' Enregistre l'id de l'event google associé au rdv Valnenia
    ''' </summary>
    ''' <param name="rdvValnenia">Le rdv Valnenia</param>
    ''' <param name="entry">L'event google</param>
    ''' <remarks></remarks>
    Private Sub SetGoogleId(rdvValnenia As Appointment, ByVal entry As [Event])
        Try
            ' Reads the appointment's database Id from its custom field and writes the mapping. A
            ' Nothing event or a missing Id is shown as an error instead of being thrown to the
            ' caller.
            Me.IdGmailDuRdvValnenia(CType(rdvValnenia.CustomFields.Item("Id"), Integer)) = entry.Id
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "SetGoogleId", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the Valnenia calendar over the sync window. The extra day on TimeMax keeps events that
    ''' fall on the last day of the window. Returns Nothing after showing the error.
    ''' </summary>
    Private Function GetGoogleCalendarEntries(ByVal Datedeb As System.DateTime, ByVal Datefin As System.DateTime) As Events
        Try

            ' Lists the synchronised calendar over the window. SingleEvents is not set, so a
            ' recurring event comes back as one event with its recurrence lines rather than as
            ' separate occurrences.
            Dim calendarRequestListe As New EventsResource.ListRequest(Me.service, strIdCalendrierValnenia)
            calendarRequestListe.MaxResults = Integer.MaxValue
            calendarRequestListe.TimeMin = Datedeb
            calendarRequestListe.TimeMax = Datefin.AddDays(1)
            Dim calenderEvents As Events = calendarRequestListe.Execute()

            Return calenderEvents

        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "GetGoogleCalendarEntries", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Récupère l'Id valnenia stocké dans les propriétés étendues de l'event google
    ''' </summary>
    ''' <param name="entry">L'event google</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetValneniaId(entry As [Event]) As String
        Try
            Dim resultStr As String = Nothing

            ' Events created in Google have no extended properties, so Nothing here means the
            ' event did not come from this sync.
            If entry.ExtendedProperties Is Nothing OrElse entry.ExtendedProperties.Shared Is Nothing Then
                Return Nothing
            End If
            'C'EST UN RDV VALNENIA'
            entry.ExtendedProperties.Shared.TryGetValue("OI", resultStr)
            Return resultStr
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "GetValneniaId", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mapping between an appointment Id and a Google event id, keyed by the Gmail login, the
    ''' appointment Id and StrNomCalendrierValnenia. Every get or set runs FillBy, and
    ''' ClearBeforeFill replaces the shared table's contents each time. The getter returns "" when
    ''' there is no row and the first row when there are several. The setter updates the row or
    ''' inserts one, then writes to the database at once.
    ''' </summary>
    Private Property IdGmailDuRdvValnenia(ByVal IdValnenia As Integer) As String
        Get
            Me.SynchrO_GMAIL_CALENDARTableAdapter1.FillBy(Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR, LoginGmail, IdValnenia, StrNomCalendrierValnenia)
            If Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.Rows.Count > 0 Then
                Return CType(Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.Rows(0).Item("IdGmail"), String)
            Else
                Return ""
            End If
        End Get
        Set(ByVal Value As String)

            Me.SynchrO_GMAIL_CALENDARTableAdapter1.FillBy(Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR, LoginGmail, IdValnenia, StrNomCalendrierValnenia)
            If Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.Rows.Count > 0 Then
                'METTRE A JOUR
                Try
                    Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.Rows(0).Item("IdGmail") = Value
                Catch exup As Exception
                    ' A failed assignment is logged together with the value, and the Update below
                    ' still runs.
                    StrDernierLogCalendrier.Append("<!> ERREUR IdGmail : " & exup.Message & vbCrLf)
                    StrDernierLogCalendrier.Append("<!> VALUE IdGmail : " & Value & vbCrLf)
                End Try

            Else
                'AJOUTER'
                Dim nrow As SYNCHRO_GMAIL_CALENDAR.SYNCHRO_GMAIL_CALENDARRow = Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.NewRow
                nrow.Compte = LoginGmail
                nrow.IdRDV = IdValnenia
                nrow.Calendrier = StrNomCalendrierValnenia
                nrow.IdGmail = Value
                Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.Rows.Add(nrow)
            End If

            Me.SynchrO_GMAIL_CALENDARTableAdapter1.Update(Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR)
        End Set
    End Property
    ''' <summary>
    ''' Met à jour l'event google à partir du rendez vous valnenia
    ''' </summary>
    ''' <param name="googleEntry">Event google</param>
    ''' <param name="Apt">Rendez vous valnenia</param>
    ''' <remarks></remarks>
    Private Sub UpdateEventEntry(ByVal googleEntry As [Event], ByVal Apt As Appointment)
		' Rewrites the fetched Google event from the appointment and sends it with Events.Update,
		' which stores the whole object. Fields this method leaves untouched, including the "OI"
		' extended property, go back as they were fetched.
		Try

			googleEntry.Summary = Apt.Subject
			' Start and End follow the appointment as in CreateEventEntry.
			If Apt.AllDay Then
				googleEntry.Start = New EventDateTime With {.Date = Format(Apt.Start.Date, "yyyy-MM-dd"), .TimeZone = "Europe/Paris"}
				googleEntry.End = New EventDateTime With {.Date = Format(Apt.End.Date, "yyyy-MM-dd"), .TimeZone = "Europe/Paris"}
			Else
				googleEntry.Start = New EventDateTime With {.DateTime = Apt.Start, .TimeZone = "Europe/Paris"}
				googleEntry.End = New EventDateTime With {.DateTime = Apt.End, .TimeZone = "Europe/Paris"}
			End If

			' The description is composed the same way as in CreateEventEntry, using text from the
			' host's RecupCustomDescription handler.
			If mOptionsSynchroCalendrierGmail.BlnUtiliserDescriptionPourInfoValnenia Then

				Dim CustomDescription As String = ""
				RaiseEvent RecupCustomDescription(Apt, CustomDescription)


				Dim desc As String = ""
				If CustomDescription.Trim <> "" Then
					desc = "Information sur l'évènement :" & vbCrLf & vbCrLf
					desc = desc & CustomDescription
					If Apt.Description <> "" Then
						desc = desc & vbCrLf & "Notes :" & vbCrLf & vbCrLf
					End If
				End If
				desc = desc & Apt.Description
                googleEntry.Description = desc
            Else
				googleEntry.Description = Apt.Description
            End If
			If Not googleEntry.Location Is Nothing Then
				If googleEntry.Location.Count = 0 Then
					If Apt.Location.Trim <> "" Then
                        googleEntry.Location = (Apt.Location)

                    End If
                Else
                    googleEntry.Location.Insert(0, Apt.Location)
                End If
            Else
				googleEntry.Location = ""

			End If

			' Only the appointment's single Reminder is sent, converted to minutes as in
			' CreateEventEntry. When it has none, the event's reminders are left as fetched.
			If Apt.HasReminder Then
				Dim minutetoadd As Integer = Apt.Reminder.TimeBeforeStart.Minutes +
							   Apt.Reminder.TimeBeforeStart.Hours * 60 +
							   Apt.Reminder.TimeBeforeStart.Days * 60 * 24

				Dim lstrappel As New List(Of EventReminder)

				lstrappel.Add(New EventReminder With {
				.ETag = "",
				.Minutes = minutetoadd,
				.Method = If(mOptionsSynchroCalendrierGmail.TypeAlerteGmail = Google.GData.Extensions.Reminder.ReminderMethod.email, "email", "popup")})

				googleEntry.Reminders = New Google.Apis.Calendar.v3.Data.Event.RemindersData With {
				.Overrides = lstrappel,
				.UseDefault = False}
			Else

			End If
			' Visibility follows the Estprivee flag of the appointment's category. An unknown
			' LabelId, or a category with that flag null or false, gives public.
			Dim category As Dst_RDV.RENDEZVOUS_CATEGORIESRow = Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.FindById(Apt.LabelId)

			If Not category Is Nothing Then
				If Not category.IsEstpriveeNull AndAlso category.Estprivee Then
					googleEntry.Visibility = "private"
				Else
					googleEntry.Visibility = "public"
				End If
			Else
				googleEntry.Visibility = "public"
			End If

			' Status 1 sets only Status, so Transparency keeps its fetched value. Statuses 2 and 3
			' both send confirmed and opaque, which is why AreEqual accepts either against an
			' opaque, confirmed event.
			Select Case Apt.StatusId
				Case = 0
					googleEntry.Status = "confirmed"
					googleEntry.Transparency = "transparent"
				Case = 1
					googleEntry.Status = "tentative"
				Case = 2
					googleEntry.Status = "confirmed"
					googleEntry.Transparency = "opaque"
				Case = 3
					googleEntry.Status = "confirmed"
					googleEntry.Transparency = "opaque"
			End Select
			service.Events.Update(googleEntry, strIdCalendrierValnenia, googleEntry.Id).Execute()

		Catch ex As Exception
			XtraMessageBox.Show(ex.Message, "UpdateEventEntry", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
    End Sub

    ''' <summary>
    ''' Replaces the event's extended properties with a single shared "OI" entry holding the
    ''' appointment Id. GetValneniaId reads it back, and its presence is what marks an event as
    ''' pushed from here.
    ''' </summary>
    Private Sub SetValneniaId(ByVal entry As [Event], ByVal IdValnenia As Integer)

        Try
            entry.ExtendedProperties = New [Event].ExtendedPropertiesData With {.Shared = New Dictionary(Of String, String) From {{"OI", IdValnenia.ToString}}}
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "SetValneniaId", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Récupère l'event Google en fonction de son Id
    ''' </summary>
    ''' <param name="id"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetGoogleEvent(ByVal id As String) As [Event]
        Try
            Dim googleEntry As [Event] = Nothing

            Try
                ' One Execute with no time filter returns a page of the calendar's events. The
                ' loop keeps the last entry whose Id matches, or Nothing.
                Dim CalendarRequestListe As New EventsResource.ListRequest(Me.service, strIdCalendrierValnenia)
                Dim eventList As Events = CalendarRequestListe.Execute()

                For Each entry As [Event] In eventList.Items
                    If entry.Id.Equals(id) Then
                        googleEntry = entry
                    End If
                Next
            Catch ex1 As Exception
                ' A failed request returns Nothing without a message, and the sync treats that as
                ' an event deleted in Google.
                Return Nothing
            End Try

            Return googleEntry
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "GetGoogleEvent", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds a Google event from an appointment, inserts it into the synchronised calendar and
    ''' returns Google's copy carrying its new Id, or Nothing after showing an error. Times are sent
    ''' in Europe/Paris. Recurrence, reminder, visibility and status are mapped the way the import
    ''' direction reads them back.
    ''' </summary>
    Private Function CreateEventEntry(ByVal rdvValnenia As Appointment) As [Event]
        Try
            Dim _Event As New [Event]
            _Event.Summary = rdvValnenia.Subject
            ' When the option is on, the host's handler can supply extra text by reference. A
            ' non-blank result is placed under the "Information sur l'évènement :" heading,
            ' followed by "Notes :" and the description when there is one. A blank result leaves
            ' only the description.
            If mOptionsSynchroCalendrierGmail.BlnUtiliserDescriptionPourInfoValnenia Then
                Dim CustomDescription As String = ""
                RaiseEvent RecupCustomDescription(rdvValnenia, CustomDescription)

                Dim desc As String = ""
                If CustomDescription.Trim <> "" Then
                    desc = "Information sur l'évènement :" & vbCrLf & vbCrLf
                    desc = desc & CustomDescription
                    If rdvValnenia.Description <> "" Then
                        desc = desc & vbCrLf & "Notes :" & vbCrLf & vbCrLf
                    End If
                End If
				desc = desc & rdvValnenia.Description
				_Event.Description = desc

            Else
                _Event.Description = rdvValnenia.Description
            End If
            ' A timed appointment keeps its time of day; an all-day one is sent as dates only.
            If rdvValnenia.AllDay = False Then
                _Event.Start = New Google.Apis.Calendar.v3.Data.EventDateTime()
                _Event.Start.TimeZone = "Europe/Paris"
                _Event.Start.DateTime = rdvValnenia.Start

                _Event.End = New Google.Apis.Calendar.v3.Data.EventDateTime()
                _Event.End.TimeZone = "Europe/Paris"
                _Event.End.DateTime = rdvValnenia.End
            Else
                _Event.Start = New Google.Apis.Calendar.v3.Data.EventDateTime()
                _Event.Start.TimeZone = "Europe/Paris"
                _Event.Start.Date = Format(rdvValnenia.Start.Date, "yyyy-MM-dd")

                _Event.End = New Google.Apis.Calendar.v3.Data.EventDateTime()
                _Event.End.TimeZone = "Europe/Paris"
                _Event.End.Date = Format(rdvValnenia.End.Date, "yyyy-MM-dd")
            End If

			If rdvValnenia.Location.Trim <> "" Then
                _Event.Location = (rdvValnenia.Location)
            End If

            ' TimeBeforeStart is flattened to minutes: 1 day 2 hours 15 minutes gives 15 + 120 +
            ' 1440 = 1575. With UseDefault False, Google uses only this override.
            If rdvValnenia.HasReminder Then
                Dim minutetoadd As Integer = rdvValnenia.Reminder.TimeBeforeStart.Minutes +
                                rdvValnenia.Reminder.TimeBeforeStart.Hours * 60 +
                                rdvValnenia.Reminder.TimeBeforeStart.Days * 60 * 24

                Dim lstrappel As New List(Of EventReminder)

                lstrappel.Add(New EventReminder With {
                    .ETag = "",
                    .Minutes = minutetoadd,
                    .Method = If(mOptionsSynchroCalendrierGmail.TypeAlerteGmail = Google.GData.Extensions.Reminder.ReminderMethod.email, "email", "popup")})

                _Event.Reminders = New Google.Apis.Calendar.v3.Data.Event.RemindersData With {
                    .Overrides = lstrappel,
                    .UseDefault = False}
            End If
            Dim category As Dst_RDV.RENDEZVOUS_CATEGORIESRow = Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.FindById(rdvValnenia.LabelId)

            If Not category Is Nothing Then
                If Not category.IsEstpriveeNull AndAlso category.Estprivee Then
					_Event.Visibility = "private"
                Else
                   _Event.Visibility = "public"
                End If
            Else
				_Event.Visibility = "public"

			End If

			' Status mapping: 0 gives confirmed and transparent, 1 gives tentative with no
			' transparency set, and 2 and 3 give confirmed and opaque. Any other value leaves both
			' unset.
			Select Case rdvValnenia.StatusId
                Case = 0
                    _Event.Status = "confirmed"
                    _Event.Transparency = "transparent"

                Case = 1
                    _Event.Status = "tentative"
                Case = 2
                    _Event.Status = "confirmed"
                    _Event.Transparency = "opaque"

                Case = 3
                    _Event.Status = "confirmed"
                    _Event.Transparency = "opaque"
            End Select

			mstrchainereccuring = ""
			' ValneniaRecurrenceToGoogle shows its own errors. This extra Try keeps the insert
			' going, in which case the event is sent without a rule.
			If rdvValnenia.IsRecurring Then
				Try
                    ValneniaRecurrenceToGoogle(rdvValnenia, _Event)

				Catch ex As Exception

				End Try
			End If

			' L'Id Valnenia suit l'event : la synchronisation suivante sait qu'il vient de Valnenia.
			SetValneniaId(_Event, CType(rdvValnenia.CustomFields.Item("Id"), Integer))
			' IdCalendrierValneniaGMAIL reads the same field, strIdCalendrierValnenia, that
			' CreerCalendrierValneniaDansGmail filled.
			Dim CalendarRequestListe As New EventsResource.InsertRequest(Me.service, _Event, IdCalendrierValneniaGMAIL)
			Dim createevent As [Event] = CalendarRequestListe.Execute()

			Return createevent

		Catch ex As Exception
			XtraMessageBox.Show(ex.Message, "CreateEventEntry", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return Nothing
		End Try
    End Function
	Private mstrchainereccuring As String = ""



    ''' <summary>
    ''' Indique si les rdv sont identiques
    ''' </summary>
    ''' <param name="Apt">rendez vous valnenia</param>
    ''' <param name="googleEntry">rendez vous gmail</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function AreEqual(ByVal Apt As Appointment, ByVal googleEntry As [Event]) As Boolean

        ' Returns False at the first field that differs, so only a full match reaches True. An
        ' exception is shown and counts as equal, so neither side is rewritten.
        Try
            ' The comparison is case-sensitive, so a title that changed only in letter case counts
            ' as different.
            If String.Compare(Apt.Subject, googleEntry.Summary) <> 0 Then
                Return False
            End If
            'description
            If Not mOptionsSynchroCalendrierGmail.BlnUtiliserDescriptionPourInfoValnenia Then
                ' Descriptions are compared only when the option is off. With it on, the Google
                ' description is composed from custom text and notes and would not match the
                ' appointment's own description.
                If String.Compare(Apt.Description, googleEntry.Description) <> 0 Then
                    Return False
                End If
            End If

            ' Each bound is compared only when Google gives a date or a time. An all-day date
            ' string becomes midnight through CDate and must equal the appointment's Start
            ' exactly.
            If googleEntry.Start.Date IsNot Nothing OrElse googleEntry.Start.DateTime.HasValue Then
                'Comparer dates
                Dim entryStart As Date = If(googleEntry.Start.DateTime, CDate(googleEntry.Start.Date))

                'on teste si c'est la meme heure de debut et la meme heure de fin
                If Date.Compare(entryStart, Apt.Start) <> 0 Then
                    Return False
                End If


            End If
            If googleEntry.End.Date IsNot Nothing OrElse googleEntry.End.DateTime.HasValue Then
                'Comparer dates
                Dim entryEnd As Date = If(googleEntry.End.DateTime, CDate(googleEntry.End.Date))

                'on teste si c'est la meme heure de debut et la meme heure de fin

                If Date.Compare(entryEnd, Apt.End) <> 0 Then
                    Return False
                End If
            End If

            ' Location is compared only when Google has a non-empty one, where Count counts
            ' characters. An empty Google location never makes the pair differ.
            If Not googleEntry.Location Is Nothing AndAlso Linq.Enumerable.Count(googleEntry.Location) > 0 Then
                'on teste si le lieu est le même dans valnenia et dans google
                If String.Compare(googleEntry.Location, Apt.Location) <> 0 Then
                    Return False
                End If
            End If

            ' Uses the same transparency and status mapping as the import. Cancelled or unset
            ' status values do not decide equality.
            If Not googleEntry.Transparency Is Nothing Then
                Select Case googleEntry.Transparency
                    Case Is = "transparent"
                        Select Case googleEntry.Status
                            Case = "cancelled"
                                'Ré interpretation
                            Case Is = "confirmed"
                                If Not Apt.StatusId = 0 Then Return False
                            Case Is = "tentative"
                                If Not Apt.StatusId = 1 Then Return False
                        End Select
                    Case Is = "opaque"
                        Select Case googleEntry.Status
                            Case = "cancelled"
                                'Ré interpretation
                            Case Is = "confirmed"
                                If Not (Apt.StatusId = 2 Or Apt.StatusId = 3) Then Return False
                            Case Is = "tentative"
                                If Not Apt.StatusId = 1 Then Return False
                        End Select
                End Select
            End If

            ' Public or default visibility differs only when the category is private. Private or
            ' confidential visibility differs when the category is missing or not private.
            If Not googleEntry.Visibility Is Nothing Then
                Select Case googleEntry.Visibility
                    Case = "public", "default"
                        Dim currentCalendar As Dst_RDV.RENDEZVOUS_CATEGORIESRow = Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.FindById(Apt.LabelId)
                        If Not currentCalendar Is Nothing Then
                            If Not currentCalendar.IsEstpriveeNull AndAlso currentCalendar.Estprivee Then Return False
                        Else
                            'Aucune catégorie donc différent
                        End If
                    Case Is = "private", "confidential"
                        Dim currentCalendar As Dst_RDV.RENDEZVOUS_CATEGORIESRow = Me.Dst_RDV1.RENDEZVOUS_CATEGORIES.FindById(Apt.LabelId)
                        If Not currentCalendar Is Nothing Then
                            If currentCalendar.IsEstpriveeNull OrElse Not currentCalendar.Estprivee Then
                                Return False
                            End If
                        Else
                            'Aucune catégorie donc différent
                            Return False
                        End If
                End Select
            End If

            'reminders
            If googleEntry.Reminders Is Nothing And Apt.Reminder IsNot Nothing Then
                Return False
            End If
            If googleEntry.Reminders IsNot Nothing And Apt.Reminder Is Nothing Then
                Return False
            End If
            ' When both sides have reminders, equal means some Google override, read as minutes,
            ' matches the appointment's TimeBeforeStart; for example, an override of 90 matches
            ' 01:30:00. A Reminders object with no overrides counts as equal.
            If googleEntry.Reminders IsNot Nothing And Apt.Reminder IsNot Nothing Then
                If googleEntry.Reminders.Overrides IsNot Nothing Then
                    For Each rappel As EventReminder In googleEntry.Reminders.Overrides
                        If TimeSpan.Compare(New TimeSpan(0, 0, rappel.Minutes, 0), Apt.Reminder.TimeBeforeStart) = 0 Then
                            GoTo Continueboucle
                        End If

                    Next
                    Return False
Continueboucle:
                End If
            End If

            Return True
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "AreEqual", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True

        End Try

    End Function
    ''' <summary>
    ''' Verdict of QuelEstPlusRecent: which side holds the newer change, or Pareil when no side
    ''' should be overwritten.
    ''' </summary>
    Private Enum TypeComparaisonRecent
        Pareil = 0
        Valnenia = 1
        Gmail = 2
    End Enum
    ''' <summary>
    ''' Subtracts Google's Updated time from the appointment's DateModif and checks the parts of the
    ''' difference. Example: local 10:00:10 against Google 10:00:00 gives 10 s, more than 5, so
    ''' Valnenia wins. 3 s fails the first test and meets Seconds &lt; 5, so Gmail wins. Exactly 5 s
    ''' gives Pareil. A null DateModif or any exception also gives Pareil.
    ''' </summary>
    Private Function QuelEstPlusRecent(ByVal Apt As Appointment, ByVal googleEntry As [Event]) As TypeComparaisonRecent
        Try

            If Not Apt.CustomFields.Item("DateModif") Is DBNull.Value Then
                Dim ValneniaModifie As Date = CType(Apt.CustomFields.Item("DateModif"), Date)
                Dim Diff As TimeSpan = ValneniaModifie.Subtract(CType(googleEntry.Updated, Date))

                If Diff.Days > 0 Or Diff.Hours > 0 Or Diff.Minutes > 0 Or Diff.Seconds > 5 Then

                    Return TypeComparaisonRecent.Valnenia

                ElseIf Diff.Days < 0 Or Diff.Hours < 0 Or Diff.Minutes < 0 Or Diff.Seconds < 5 Then

                    Return TypeComparaisonRecent.Gmail
                Else
                    Return TypeComparaisonRecent.Pareil

                End If
            Else
                Return TypeComparaisonRecent.Pareil

            End If
        Catch ex As Exception
            Return TypeComparaisonRecent.Pareil
        End Try
    End Function

    ''' <summary>
    ''' Indique si le rdv en cours peut etre traité au niveau des catégories
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function TestSiRdvTraiteCategories(ByVal apt As Appointment) As Boolean
        ' Label 0, meaning no category (the "Aucune" row), always passes. Any other label must
        ' appear in CategoriesValneniaASynchroniser. Errors are shown and count as filtered out.
        Try

            If apt.LabelId = 0 Then
                Return True
            End If

            For Each id As Integer In Me.mOptionsSynchroCalendrierGmail.CategoriesValneniaASynchroniser
                If apt.LabelId = id Then
                    Return True
                End If
            Next

            Return False

        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "TestSiRdvTraiteCategoeries", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Indique si le rdv en cours peut etre traité au niveau des ressources (plateformes)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function TestSiRdvTraiteRessources(ByVal apt As Appointment) As Boolean
        ' An appointment with no resource passes only when blnInclureEvenementsSansRessources is
        ' set. Otherwise it passes if any configured resource id appears among its ResourceIds. An
        ' exception is shown and counts as not passing.
        Try
            If TypeOf apt.ResourceId Is EmptyResourceId Then
                'Pas de ressource'
                Return Me.mOptionsSynchroCalendrierGmail.blnInclureEvenementsSansRessources
            End If
            For Each Opt As String In Me.mOptionsSynchroCalendrierGmail.RessourcesValneniaASynchroniser
                If apt.ResourceIds.IndexOf(Opt) = -1 Then

                Else
                    Return True
                End If

            Next

            Return False

        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "TestSiRdvTraiteRessources", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Supprimer un rdv de gmail à la demande dans Valnenia
    ''' </summary>
    ''' <param name="IdValnenia"></param>
    ''' <remarks></remarks>
    Private Sub SupprimerCetEventdeGmailCalendar(ByVal IdValnenia As Integer)
        ' Removes only this appointment's mapping rows; the Google event itself stays. The Google
        ' pass removes it later because it still carries "OI" and is no longer among the handled
        ' ids.
        Try
            Me.SynchrO_GMAIL_CALENDARTableAdapter1.FillBy(Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR, LoginGmail, IdValnenia, StrNomCalendrierValnenia)
            Dim blnAFaireUpdate As Boolean = False
            ' Delete on rows loaded from the database only marks them Deleted, so the indexes stay
            ' valid through the loop. Update then sends the deletions.
            For itrow As Integer = 0 To Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.Rows.Count - 1
                blnAFaireUpdate = True
                Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR.Rows(itrow).Delete()

            Next
            If blnAFaireUpdate Then
                Me.SynchrO_GMAIL_CALENDARTableAdapter1.Update(Me.SynchrO_GMAIL_CALENDAR1._SYNCHRO_GMAIL_CALENDAR)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "SupprimerCetEventdeGmailCalendar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the connection with the stored login first. Any exception is shown, and the function
    ''' then returns Nothing instead of a list.
    ''' </summary>
    Public Function GetAllUserCalendars() As List(Of String)
        Try
            Dim result As New List(Of String)

            If Me.InitialiserConnexionGmail(LoginGmail, PasswordGmail) Then
                Dim query As New Google.GData.Calendar.CalendarQuery()
                query.Uri = New Uri("http://www.google.com/calendar/feeds/default/allcalendars/full")
            End If

            Return result

        Catch ex As Exception
			XtraMessageBox.Show(ex.Message, "GetAllUserCalendars", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the connection and the sync once, on the first tick, and stops the timer. The log is
    ''' created before the connection attempt because InitialiserConnexionGmail appends to it. A
    ''' failed connection leaves a red italic hint on the status label. After a sync the label turns
    ''' blue italic on success and red italic on failure, and clicking it opens the log.
    ''' </summary>
    Private Sub TimerdebutSync_Tick(sender As Object, e As EventArgs) Handles TimerdebutSync.Tick
        'IL FAUT FAIRE UNE SYNCHRONO DE LA CONNEXION ET DE LA SYNCHRONISATION DE CETTE FACON LES CURSEURS DE TEMPS
        'SERONT SYNCHRONISES'

        If mblnpremierpassage Then
			mblnpremierpassage = False
			TimerdebutSync.Stop()
			Dim blnSyncRealisee As Boolean = False
			StrDernierLogCalendrier = New StringBuilder("Connexion au compte Gmail : " & LoginGmail & vbCrLf)

			If Not InitialiserConnexionGmail(LoginGmail, PasswordGmail) Then
				lblInfosActionContacts.Text = "Erreur de connexion au service Gmail (Cliquez ici pour visualiser le rapport)"
				lblInfosActionContacts.Cursor = Cursors.Hand

				lblInfosActionContacts.ForeColor = Color.Red
				lblInfosActionContacts.Font = New Font(lblInfosActionContacts.Font.FontFamily, lblInfosActionContacts.Font.Size, FontStyle.Italic)
				lblInfosActionContacts.Refresh()
				Exit Sub
			End If

			Try
				lblInfosActionContacts.Cursor = Cursors.Default
				lblInfosActionContacts.Text = ""
				lblInfosActionContacts.Refresh()

				lblInfosActionContacts.ForeColor = Color.Black
				lblInfosActionContacts.Font = New Font(lblInfosActionContacts.Font.FontFamily, lblInfosActionContacts.Font.Size, FontStyle.Regular)
				ProgressBarControl_GmailCalendrier.EditValue = 0
				lblInfosActionContacts.Visible = True
				ProgressBarControl_GmailCalendrier.Visible = True

				blnSyncRealisee = SynchroniserCalendrierAvecGmail()

			Catch ex As Exception
				XtraMessageBox.Show(ex.Message, "Debut Synchronisation Calendrier", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Finally
				If blnSyncRealisee And StrDernierLogCalendrier IsNot Nothing Then
					lblInfosActionContacts.Cursor = Cursors.Hand

					lblInfosActionContacts.ForeColor = Color.DarkBlue
					lblInfosActionContacts.Font = New Font(lblInfosActionContacts.Font.FontFamily, lblInfosActionContacts.Font.Size, FontStyle.Italic)
				ElseIf StrDernierLogCalendrier IsNot Nothing Then
					lblInfosActionContacts.Cursor = Cursors.Hand

					lblInfosActionContacts.ForeColor = Color.Red
					lblInfosActionContacts.Font = New Font(lblInfosActionContacts.Font.FontFamily, lblInfosActionContacts.Font.Size, FontStyle.Italic)
				Else
					lblInfosActionContacts.Cursor = Cursors.Default
					lblInfosActionContacts.Text = ""
					lblInfosActionContacts.Refresh()
				End If
			End Try


			mblnpremierpassage = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the caller's storage and user name. The sync then works directly on the host's
    ''' appointments. A non-empty skin name is applied before the bonus skins are registered.
    ''' </summary>
    Public Sub New(ByRef objSchedulerStorage As SchedulerStorage, Utilisateurencours As String, SkinenCours As String)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        Try
            ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
            If Not SkinenCours = ("") Then
                Me.DefaultLookAndFeel1.LookAndFeel.SetSkinStyle(SkinenCours)
            End If

            DevExpress.UserSkins.BonusSkins.Register()
            Me.m_SchedulerStorage = objSchedulerStorage
            Me.m_auteur_en_cours = Utilisateurencours
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "Synchronisation Calendrier Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the login and the calendar name from the options, then turns RangeDebut and RangeFin
    ''' into dates. Example: RangeDebut _2S with RangeFin _1M gives a window from 14 days ago to one
    ''' month ahead. Values outside the enum fall back to today and one month ahead.
    ''' </summary>
    Private Sub Synchronisation_Contact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LabelControlInfosCompteGmail.Text = "Compte Gmail : " & Me.mOptionsSynchroCalendrierGmail.Login
            Me.LoginGmail = Me.mOptionsSynchroCalendrierGmail.Login
            Me.PasswordGmail = Me.mOptionsSynchroCalendrierGmail.Password

            'Verifier le nom du calendrier'
            StrNomCalendrierValnenia = mOptionsSynchroCalendrierGmail.NomCalendrier
            ' A blank name becomes "Valnenia". A Nothing name stays Nothing and is used as is in
            ' the mapping keys and log.
            If StrNomCalendrierValnenia IsNot Nothing AndAlso StrNomCalendrierValnenia.Trim = "" Then
                StrNomCalendrierValnenia = "Valnenia"
            End If

            'Paramétrer la date


            Select Case mOptionsSynchroCalendrierGmail.RangeDebut
                Case Is = casdateRange._Aujourdhui
                    m_DateDebut = Now.Date
                Case Is = casdateRange._1S
                    m_DateDebut = Now.Date.AddDays(-7)
                Case Is = casdateRange._2S
                    m_DateDebut = Now.Date.AddDays(-14)
                Case Is = casdateRange._3S
                    m_DateDebut = Now.Date.AddDays(-21)
                Case Is = casdateRange._1M
                    m_DateDebut = Now.Date.AddMonths(-1)
                Case Is = casdateRange._2M
                    m_DateDebut = Now.Date.AddMonths(-2)
                Case Is = casdateRange._3M
                    m_DateDebut = Now.Date.AddMonths(-3)
                Case Else
                    m_DateDebut = Now.Date
            End Select

            Select Case mOptionsSynchroCalendrierGmail.RangeFin
                Case Is = casdateRange._Aujourdhui
                    m_DateFin = Now.Date
                Case Is = casdateRange._1S
                    m_DateFin = Now.Date.AddDays(7)
                Case Is = casdateRange._2S
                    m_DateFin = Now.Date.AddDays(14)
                Case Is = casdateRange._3S
                    m_DateFin = Now.Date.AddDays(21)
                Case Is = casdateRange._1M
                    m_DateFin = Now.Date.AddMonths(1)
                Case Is = casdateRange._2M
                    m_DateFin = Now.Date.AddMonths(2)
                Case Is = casdateRange._3M
                    m_DateFin = Now.Date.AddMonths(3)
                Case Else
                    m_DateFin = Now.Date.AddMonths(1)
            End Select

            ' Starting the timer moves the connection and the sync to its first tick, after Load
            ' has returned.
            TimerdebutSync.Enabled = True

            TimerdebutSync.Start()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "Synchronisation Calendrier Gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Writes a header and the run log to Log_Sync_Contacts.txt in the temp folder, overwriting any
    ''' earlier copy, then opens the file through the shell's default program for it.
    ''' </summary>
    Private Sub lblInfosActionContacts_Click(sender As Object, e As EventArgs) Handles lblInfosActionContacts.Click
        If Not StrDernierLogCalendrier Is Nothing Then
            Try

                Dim filepath As String = Path.Combine(Path.GetTempPath(), "Log_Sync_Contacts.txt")

                Using outputFile As New StreamWriter(filepath)
                    outputFile.WriteLine("---------------------------------------------------------------------------------")
                    outputFile.WriteLine("Journal de synchronisation du Calendrier Valnenia et Gmail")
                    outputFile.WriteLine("Compte Gmail : " & Me.LoginGmail)
                    outputFile.WriteLine("Calendrier : " & Me.StrNomCalendrierValnenia)
                    outputFile.WriteLine("Date : " & Now)
                    outputFile.WriteLine("---------------------------------------------------------------------------------")
                    outputFile.WriteLine("")
                    outputFile.Write(Me.StrDernierLogCalendrier.ToString())
                    outputFile.Close()
                End Using
                Try
                    Cursor.Current = Cursors.WaitCursor
                    Dim prc As New Process
                    Dim prcstart As New ProcessStartInfo(filepath)

                    prc.StartInfo = prcstart
                    prc.Start()
                Catch ex As Exception
                    XtraMessageBox.Show(ex.Message, "Ouvrir Journal", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    Cursor.Current = Cursors.Default
                End Try
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Ouvrir Journal", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the calendar web page through the shell. Errors are shown rather than thrown, and the
    ''' cursor is reset in Finally.
    ''' </summary>
    Private Sub LabelControlInfosCompteGmail_Click(sender As Object, e As EventArgs) Handles LabelControlInfosCompteGmail.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim prc As New Process
            Dim prcstart As New ProcessStartInfo("http://www.google.com/calendar/render")

            prc.StartInfo = prcstart
            prc.Start()
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "Ouvrir Lien gmail", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Lets the host supply extra description text. The handler writes into StrDescription, which
    ''' is passed by reference, and the result is used when pushing with
    ''' BlnUtiliserDescriptionPourInfoValnenia set.
    ''' </summary>
    Public Delegate Sub RecupCustomDescriptionEventHandler(apt As Appointment, ByRef StrDescription As String)
    Public Event RecupCustomDescription As RecupCustomDescriptionEventHandler

    ''' <summary>
    ''' Sync settings supplied by the host. TypeAlerteGmail email sends e-mail reminders; any other
    ''' value sends pop-up reminders.
    ''' </summary>
    Public Structure OptionsSynchroCalendrierGmail
        Public Delai_Minutes_Entre_Synchro As Integer
        Public TypeAlerteGmail As Google.GData.Extensions.Reminder.ReminderMethod
        ''' <summary>
        ''' Skips recurring appointments and Google events with recurrence lines, in both passes.
        ''' </summary>
        Public mblnNePasTraiterReccurent As Boolean
        Public blnInclureEvenementsSansRessources As Boolean
        Public LoginRessourceDefaut As TypeRessourcedefaut
        ''' <summary>
        ''' When set, appointments whose Google event disappeared are kept and only lose their
        ''' mapping, so the next run pushes them again.
        ''' </summary>
        Public blnJAMAISsupprimerDansValnenia As Boolean
        Public RessourcesValneniaASynchroniser As List(Of String)
        Public CategoriesValneniaASynchroniser As List(Of Integer)
        ''' <summary>
        ''' Turns on the composed description for pushes and removes descriptions from the AreEqual
        ''' comparison.
        ''' </summary>
        Public BlnUtiliserDescriptionPourInfoValnenia As Boolean
        Public NomCalendrier As String
        Public Login As String
        Public Password As String
        Public RangeDebut As casdateRange
        Public RangeFin As casdateRange
        ''' <summary>
        ''' The value -1 means no category, so private or confidential Google events are then
        ''' imported with label 0.
        ''' </summary>
        Public IdCategoriePriveeParDefaut As Integer
        ''' <summary>
        ''' When set, imported appointments get the current user in their Auteur custom field.
        ''' </summary>
        Public BlnMoiAuteurNouveauxEvents As Boolean
    End Structure

    ''' <summary>
    ''' Moi assigns imported appointments to the current user's resource id; Aucune leaves the
    ''' resource as created.
    ''' </summary>
    Public Enum TypeRessourcedefaut
        Aucune = 0
        Moi = 1
    End Enum
End Class
