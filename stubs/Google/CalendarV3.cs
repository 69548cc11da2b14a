// Remplaçant de Google.Apis.Calendar.v3 (client de l'API Google Calendar v3) : le service sur le
// vrai BaseClientService de Google.Apis, la liste des agendas, la création d'agenda, la liste des
// événements (fenêtre de temps, occurrences, ordre, pages), la création, la mise à jour et la
// suppression d'événements. Chaque Execute() s'exécute sur le dossier local du compte désigné par
// le jeton (voir ConnexionLocale.cs et Magasin.cs : agendas.json, evenements.json), sans HTTP, en
// rendant les erreurs du serveur (GoogleApiException 400 / 401 / 403 / 404 / 409).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Text.RegularExpressions;
using Google.Apis.Calendar.v3.Data;
using Google.Apis.Services;
using Google.Stockage;

namespace Google.Apis.Calendar.v3
{
    public class CalendarService : BaseClientService
    {
        public CalendarService(Initializer initializer) : base(initializer)
        {
            CalendarList = new CalendarListResource(this);
            Calendars = new CalendarsResource(this);
            Events = new EventsResource(this);
        }

        public class Scope
        {
            /// <summary> Lecture et écriture des agendas. </summary>
            public const string Calendar = "https://www.googleapis.com/auth/calendar";
        }

        public virtual CalendarListResource CalendarList { get; }
        public virtual CalendarsResource Calendars { get; }
        public virtual EventsResource Events { get; }

        public override string Name { get { return "calendar"; } }
        public override string BaseUri { get { return "https://www.googleapis.com/calendar/v3/"; } }
        public override string BasePath { get { return "calendar/v3/"; } }
        public override IList<string> Features { get { return new string[0]; } }
    }

    public class CalendarListResource
    {
        private readonly IClientService m_Service;

        public CalendarListResource(IClientService service) { m_Service = service; }

        public virtual ListRequest List() { return new ListRequest(m_Service); }

        /// <summary>
        /// This and the other request classes are plain classes with only a synchronous Execute,
        /// whereas in Google.Apis they derive from ClientServiceRequest, which also offers
        /// ExecuteAsync.
        /// </summary>
        public class ListRequest
        {
            private readonly IClientService m_Service;

            public ListRequest(IClientService service) { m_Service = service; }

            /// <summary> L'agenda principal du compte (id = login) puis ses agendas créés. </summary>
            public Data.CalendarList Execute()
            {
                lock (Magasin.Verrou)
                {
                    AgendasLocaux a = new AgendasLocaux(m_Service);
                    List<CalendarListEntry> entrees = a.Agendas().Select((c, i) => new CalendarListEntry
                    {
                        Id = c.Id,
                        Summary = c.Summary,
                        Description = c.Description,
                        TimeZone = c.TimeZone,
                        AccessRole = "owner",
                        Primary = i == 0 ? true : (bool?)null,
                        Kind = "calendar#calendarListEntry",
                        ETag = c.ETag
                    }).ToList();
                    // A new ETag is made on every call, so it differs each time even when nothing
                    // changed, whereas the service's ETags change only with the data.
                    return new Data.CalendarList { Items = entrees, Kind = "calendar#calendarList", ETag = Magasin.NouvelETag() };
                }
            }
        }
    }

    public class CalendarsResource
    {
        private readonly IClientService m_Service;

        public CalendarsResource(IClientService service) { m_Service = service; }

        public virtual InsertRequest Insert(Data.Calendar body) { return new InsertRequest(m_Service, body); }

        public class InsertRequest
        {
            private readonly IClientService m_Service;
            private readonly Data.Calendar m_Corps;

            public InsertRequest(IClientService service, Data.Calendar body)
            {
                m_Service = service;
                m_Corps = body;
            }

            public Data.Calendar Execute()
            {
                lock (Magasin.Verrou)
                {
                    AgendasLocaux a = new AgendasLocaux(m_Service);
                    if (m_Corps == null || string.IsNullOrWhiteSpace(m_Corps.Summary))
                        throw a.Erreur(HttpStatusCode.BadRequest, "Missing title.");
                    Data.Calendar agenda = Magasin.Copier(m_Corps);
                    agenda.Id = Guid.NewGuid().ToString("N") + "@group.calendar.google.com";
                    agenda.Kind = "calendar#calendar";
                    agenda.ETag = Magasin.NouvelETag();
                    // An empty time zone takes this machine's TimeZoneInfo.Local.Id, which on
                    // Windows is a Windows zone name such as Romance Standard Time, while the
                    // service gives IANA names such as Europe/Paris.
                    if (string.IsNullOrEmpty(agenda.TimeZone)) agenda.TimeZone = AgendasLocaux.FuseauCompte;
                    List<Data.Calendar> agendas = Magasin.Lire<List<Data.Calendar>>(a.Compte, Magasin.m_str_FichierAgendas);
                    agendas.Add(agenda);
                    Magasin.Ecrire(a.Compte, Magasin.m_str_FichierAgendas, agendas);
                    return Magasin.Copier(agenda);
                }
            }
        }
    }

    public class EventsResource
    {
        private readonly IClientService m_Service;

        public EventsResource(IClientService service) { m_Service = service; }

        public virtual ListRequest List(string calendarId) { return new ListRequest(m_Service, calendarId); }
        public virtual InsertRequest Insert(Event body, string calendarId) { return new InsertRequest(m_Service, body, calendarId); }
        public virtual UpdateRequest Update(Event body, string calendarId, string eventId) { return new UpdateRequest(m_Service, body, calendarId, eventId); }
        public virtual DeleteRequest Delete(string calendarId, string eventId) { return new DeleteRequest(m_Service, calendarId, eventId); }

        #region "Liste"
        public class ListRequest
        {
            private const int m_int_PageDefaut = 250;
            private const int m_int_PageMax = 2500;
            private readonly IClientService m_Service;

            public ListRequest(IClientService service, string calendarId)
            {
                m_Service = service;
                CalendarId = calendarId;
            }

            public enum OrderByEnum
            {
                StartTime,
                Updated
            }

            public virtual string CalendarId { get; }
            /// <summary> Borne basse (exclue) de la fin des événements. </summary>
            public virtual DateTime? TimeMin { get; set; }
            /// <summary> Borne haute (exclue) du début des événements. </summary>
            public virtual DateTime? TimeMax { get; set; }
            public virtual bool? ShowDeleted { get; set; }
            /// <summary> Vrai : les événements périodiques sont rendus occurrence par occurrence. </summary>
            public virtual bool? SingleEvents { get; set; }
            public virtual int? MaxResults { get; set; }
            public virtual OrderByEnum? OrderBy { get; set; }
            public virtual string PageToken { get; set; }

            public Events Execute()
            {
                lock (Magasin.Verrou)
                {
                    AgendasLocaux a = new AgendasLocaux(m_Service);
                    Data.Calendar agenda = a.Agenda(CalendarId);
                    bool blnOccurrences = SingleEvents == true;
                    if (OrderBy == OrderByEnum.StartTime && !blnOccurrences)
                        throw a.Erreur(HttpStatusCode.BadRequest, "The requested ordering is not available for the particular query.");
                    if (MaxResults.HasValue && MaxResults.Value < 1)
                        throw a.Erreur(HttpStatusCode.BadRequest, "Invalid value for maxResults.");
                    int debutPage = 0;
                    // A page token is just the decimal index of the first item in the filtered,
                    // sorted list: a first page of 250 gives NextPageToken "250" and the next call
                    // skips 250 items, whereas the service's tokens are opaque strings.
                    if (PageToken != null && (!int.TryParse(PageToken, NumberStyles.None, CultureInfo.InvariantCulture, out debutPage)))
                        throw a.Erreur(HttpStatusCode.BadRequest, "Invalid page token.");

                    List<Event> resultat = new List<Event>();
                    foreach (Event e in a.Evenements(agenda.Id))
                    {
                        // Events removed by DeleteRequest are gone from the file, so ShowDeleted
                        // only brings back events stored with status cancelled, whereas the
                        // service keeps deleted events and lists them as cancelled when
                        // ShowDeleted is true.
                        if (e.Status == "cancelled" && ShowDeleted != true) continue;
                        if (e.Recurrence == null || e.Recurrence.Count == 0)
                        {
                            if (DansFenetre(AgendasLocaux.Instant(e.Start), AgendasLocaux.Instant(e.End))) resultat.Add(e);
                            continue;
                        }
                        List<Event> occurrences = Occurrences(e);
                        if (blnOccurrences) resultat.AddRange(occurrences);
                        else if (occurrences.Count > 0 || (!TimeMin.HasValue && !TimeMax.HasValue)) resultat.Add(e);
                    }
                    if (OrderBy == OrderByEnum.StartTime) resultat = resultat.OrderBy(e => AgendasLocaux.Instant(e.Start)).ToList();
                    else if (OrderBy == OrderByEnum.Updated) resultat = resultat.OrderBy(e => e.Updated).ToList();

                    int taille = Math.Min(MaxResults ?? m_int_PageDefaut, m_int_PageMax);
                    List<Event> page = resultat.Skip(debutPage).Take(taille).ToList();
                    return new Events
                    {
                        Items = page,
                        Kind = "calendar#events",
                        Summary = agenda.Summary,
                        TimeZone = agenda.TimeZone,
                        Updated = resultat.Select(e => e.Updated).DefaultIfEmpty(DateTime.Now).Max(),
                        NextPageToken = debutPage + page.Count < resultat.Count ? (debutPage + page.Count).ToString(CultureInfo.InvariantCulture) : null,
                        ETag = Magasin.NouvelETag()
                    };
                }
            }

            private bool DansFenetre(DateTime debut, DateTime fin)
            {
                return (!TimeMin.HasValue || fin > TimeMin.Value) && (!TimeMax.HasValue || debut < TimeMax.Value);
            }

            /// <summary> Occurrences d'un événement périodique qui tombent dans la fenêtre (au plus deux ans sans borne haute). </summary>
            private List<Event> Occurrences(Event serie)
            {
                DateTime debut = AgendasLocaux.Instant(serie.Start);
                TimeSpan duree = AgendasLocaux.Instant(serie.End) - debut;
                DateTime limite = TimeMax ?? debut.AddYears(2);
                bool blnJour = serie.Start.Date != null;
                List<Event> occurrences = new List<Event>();
                foreach (DateTime d in Recurrence.Lire(serie.Recurrence).Occurrences(debut, limite))
                {
                    if (!DansFenetre(d, d + duree)) continue;
                    Event occurrence = Magasin.Copier(serie);
                    occurrence.Recurrence = null;
                    occurrence.RecurringEventId = serie.Id;
                    occurrence.Id = serie.Id + "_" + (blnJour ? d.ToString("yyyyMMdd", CultureInfo.InvariantCulture) : d.ToUniversalTime().ToString("yyyyMMdd'T'HHmmss'Z'", CultureInfo.InvariantCulture));
                    if (blnJour)
                    {
                        occurrence.Start.Date = d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture);
                        occurrence.End.Date = (d + duree).ToString("yyyy-MM-dd", CultureInfo.InvariantCulture);
                    }
                    else
                    {
                        occurrence.Start.DateTime = d;
                        occurrence.End.DateTime = d + duree;
                    }
                    occurrences.Add(occurrence);
                }
                return occurrences;
            }
        }
        #endregion

        #region "Écritures"
        public class InsertRequest
        {
            private static readonly Regex m_RegexId = new Regex("^[a-v0-9]{5,1024}$");
            private readonly IClientService m_Service;
            private readonly Event m_Corps;

            public InsertRequest(IClientService service, Event body, string calendarId)
            {
                m_Service = service;
                m_Corps = body;
                CalendarId = calendarId;
            }

            public virtual string CalendarId { get; }

            public Event Execute()
            {
                lock (Magasin.Verrou)
                {
                    AgendasLocaux a = new AgendasLocaux(m_Service);
                    Data.Calendar agenda = a.Agenda(CalendarId);
                    a.Valider(m_Corps);
                    Dictionary<string, List<Event>> tous = a.TousLesEvenements();
                    List<Event> evenements = a.Evenements(tous, agenda.Id);
                    Event evenement = Magasin.Copier(m_Corps);
                    if (!string.IsNullOrEmpty(evenement.Id))
                    {
                        if (!m_RegexId.IsMatch(evenement.Id)) throw a.Erreur(HttpStatusCode.BadRequest, "Invalid resource id value.");
                        if (evenements.Any(e => e.Id == evenement.Id)) throw a.Erreur(HttpStatusCode.Conflict, "The requested identifier already exists.");
                    }
                    else
                    {
                        evenement.Id = Guid.NewGuid().ToString("N");
                    }
                    evenement.Created = DateTime.Now;
                    AgendasLocaux.Estampiller(evenement);
                    evenements.Add(evenement);
                    a.Ecrire(tous);
                    return Magasin.Copier(evenement);
                }
            }
        }

        /// <summary> Remplace l'événement par le corps envoyé (toutes ses données). </summary>
        public class UpdateRequest
        {
            private readonly IClientService m_Service;
            private readonly Event m_Corps;

            public UpdateRequest(IClientService service, Event body, string calendarId, string eventId)
            {
                m_Service = service;
                m_Corps = body;
                CalendarId = calendarId;
                EventId = eventId;
            }

            public virtual string CalendarId { get; }
            public virtual string EventId { get; }

            public Event Execute()
            {
                lock (Magasin.Verrou)
                {
                    AgendasLocaux a = new AgendasLocaux(m_Service);
                    Data.Calendar agenda = a.Agenda(CalendarId);
                    Dictionary<string, List<Event>> tous = a.TousLesEvenements();
                    List<Event> evenements = a.Evenements(tous, agenda.Id);
                    int index = a.IndexEvenement(evenements, EventId);
                    a.Valider(m_Corps);
                    Event evenement = Magasin.Copier(m_Corps);
                    evenement.Id = EventId;
                    evenement.Created = evenements[index].Created;
                    AgendasLocaux.Estampiller(evenement);
                    evenements[index] = evenement;
                    a.Ecrire(tous);
                    return Magasin.Copier(evenement);
                }
            }
        }

        public class DeleteRequest
        {
            private readonly IClientService m_Service;

            public DeleteRequest(IClientService service, string calendarId, string eventId)
            {
                m_Service = service;
                CalendarId = calendarId;
                EventId = eventId;
            }

            public virtual string CalendarId { get; }
            public virtual string EventId { get; }

            public string Execute()
            {
                lock (Magasin.Verrou)
                {
                    AgendasLocaux a = new AgendasLocaux(m_Service);
                    Data.Calendar agenda = a.Agenda(CalendarId);
                    Dictionary<string, List<Event>> tous = a.TousLesEvenements();
                    List<Event> evenements = a.Evenements(tous, agenda.Id);
                    evenements.RemoveAt(a.IndexEvenement(evenements, EventId));
                    a.Ecrire(tous);
                    return "";
                }
            }
        }
        #endregion
    }
}

namespace Google.Stockage
{
    using Calendar = Google.Apis.Calendar.v3.Data.Calendar;

    /// <summary> Agendas et événements du compte désigné par le jeton du service. </summary>
    internal class AgendasLocaux
    {
        private static readonly string[] m_tbl_Visibilites = { "default", "public", "private", "confidential" };
        private static readonly string[] m_tbl_Transparences = { "opaque", "transparent" };
        private static readonly string[] m_tbl_Statuts = { "confirmed", "tentative", "cancelled" };
        private static readonly string[] m_tbl_MethodesRappel = { "email", "popup" };
        private readonly BaseClientService m_Service;

        public AgendasLocaux(IClientService service)
        {
            m_Service = (BaseClientService)service;
            Compte = ConnexionLocale.Compte(m_Service, Google.Apis.Calendar.v3.CalendarService.Scope.Calendar);
        }

        public string Compte { get; }

        /// <summary> Fuseau du compte : celui de cette machine. </summary>
        public static string FuseauCompte { get { return TimeZoneInfo.Local.Id; } }

        public Exception Erreur(HttpStatusCode code, string strMessage)
        {
            return ConnexionLocale.Erreur(m_Service, code, strMessage);
        }

        #region "Agendas"
        /// <summary> L'agenda principal (id = login, toujours présent) puis les agendas créés. </summary>
        public List<Calendar> Agendas()
        {
            // The primary calendar always carries the same fixed ETag whatever changes, while the
            // service's ETag follows changes to it.
            List<Calendar> agendas = new List<Calendar>
            {
                new Calendar { Id = Compte, Summary = Compte, TimeZone = FuseauCompte, Kind = "calendar#calendar", ETag = "\"principal\"" }
            };
            agendas.AddRange(Magasin.Lire<List<Calendar>>(Compte, Magasin.m_str_FichierAgendas));
            return agendas;
        }

        /// <summary> Agenda désigné par son id ("primary" : l'agenda principal) ; 404 s'il n'existe pas. </summary>
        public Calendar Agenda(string strId)
        {
            if (string.Equals(strId, "primary", StringComparison.Ordinal)) strId = Compte;
            Calendar agenda = Agendas().FirstOrDefault(c => string.Equals(c.Id, strId, StringComparison.OrdinalIgnoreCase));
            if (agenda == null) throw Erreur(HttpStatusCode.NotFound, "Not Found");
            return agenda;
        }
        #endregion

        #region "Événements"
        public Dictionary<string, List<Event>> TousLesEvenements()
        {
            return Magasin.Lire<Dictionary<string, List<Event>>>(Compte, Magasin.m_str_FichierEvenements);
        }

        public List<Event> Evenements(string strIdAgenda)
        {
            return Evenements(TousLesEvenements(), strIdAgenda);
        }

        public List<Event> Evenements(Dictionary<string, List<Event>> tous, string strIdAgenda)
        {
            List<Event> evenements;
            if (!tous.TryGetValue(strIdAgenda, out evenements))
            {
                evenements = new List<Event>();
                tous[strIdAgenda] = evenements;
            }
            return evenements;
        }

        public void Ecrire(Dictionary<string, List<Event>> tous)
        {
            Magasin.Ecrire(Compte, Magasin.m_str_FichierEvenements, tous);
        }

        public int IndexEvenement(List<Event> evenements, string strId)
        {
            int index = evenements.FindIndex(e => e.Id == strId);
            if (index < 0) throw Erreur(HttpStatusCode.NotFound, "Not Found");
            return index;
        }

        /// <summary> Chaque écriture donne une nouvelle version (ETag) et la date de mise à jour. </summary>
        public static void Estampiller(Event evenement)
        {
            evenement.Kind = "calendar#event";
            evenement.ETag = Magasin.NouvelETag();
            evenement.Updated = DateTime.Now;
            if (evenement.Status == null) evenement.Status = "confirmed";
        }

        /// <summary> Début ou fin d'un événement en heure locale (un jour entier commence à minuit). </summary>
        public static DateTime Instant(EventDateTime moment)
        {
            if (moment.Date != null)
                return DateTime.ParseExact(moment.Date, "yyyy-MM-dd", CultureInfo.InvariantCulture);
            return moment.DateTime.Value;
        }

        /// <summary> Les refus du serveur pour un événement envoyé (création ou mise à jour). </summary>
        public void Valider(Event e)
        {
            if (e == null) throw Erreur(HttpStatusCode.BadRequest, "Required");
            ValiderMoment(e.Start, "start");
            ValiderMoment(e.End, "end");
            if ((e.Start.Date == null) != (e.End.Date == null))
                throw Erreur(HttpStatusCode.BadRequest, "Start and end times must either both be date or both be dateTime.");
            if (Instant(e.End) <= Instant(e.Start))
                throw Erreur(HttpStatusCode.BadRequest, "The specified time range is empty.");
            if (e.Recurrence != null && e.Recurrence.Count > 0)
            {
                if (string.IsNullOrEmpty(e.Start.TimeZone))
                    throw Erreur(HttpStatusCode.BadRequest, "Missing time zone definition for start time.");
                try
                {
                    Recurrence.Lire(e.Recurrence);
                }
                catch (FormatException)
                {
                    throw Erreur(HttpStatusCode.BadRequest, "Invalid recurrence rule.");
                }
            }
            ValiderValeur(e.Visibility, m_tbl_Visibilites, "visibility");
            ValiderValeur(e.Transparency, m_tbl_Transparences, "transparency");
            ValiderValeur(e.Status, m_tbl_Statuts, "status");
            if (e.Reminders != null && e.Reminders.Overrides != null)
            {
                if (e.Reminders.UseDefault == true && e.Reminders.Overrides.Count > 0)
                    throw Erreur(HttpStatusCode.BadRequest, "Cannot specify both default reminders and overrides at the same time.");
                if (e.Reminders.Overrides.Count > 5)
                    throw Erreur(HttpStatusCode.BadRequest, "Too many reminders.");
                foreach (EventReminder r in e.Reminders.Overrides)
                {
                    if (!m_tbl_MethodesRappel.Contains(r.Method))
                        throw Erreur(HttpStatusCode.BadRequest, "Invalid reminder method: " + r.Method);
                    if (!r.Minutes.HasValue || r.Minutes.Value < 0 || r.Minutes.Value > 40320)
                        throw Erreur(HttpStatusCode.BadRequest, "Invalid value for reminder minutes.");
                }
            }
        }

        private void ValiderMoment(EventDateTime moment, string strNom)
        {
            if (moment == null || (moment.Date == null && !moment.DateTime.HasValue))
                throw Erreur(HttpStatusCode.BadRequest, "Missing " + strNom + " time.");
            DateTime d;
            if (moment.Date != null && !DateTime.TryParseExact(moment.Date, "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                throw Erreur(HttpStatusCode.BadRequest, "Invalid " + strNom + " time.");
        }

        private void ValiderValeur(string strValeur, string[] permises, string strChamp)
        {
            if (strValeur != null && !permises.Contains(strValeur))
                throw Erreur(HttpStatusCode.BadRequest, "Invalid value for: " + strChamp);
        }
        #endregion
    }
}
