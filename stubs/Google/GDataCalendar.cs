// Remplaçant de Google.GData.Calendar (ancienne API GData des agendas de Google) : la requête
// d'agendas que 004_SynchronisationGmail2 construit sans l'exécuter (GetAllUserCalendars).
using Google.GData.Client;

namespace Google.GData.Calendar
{
    public class CalendarQuery : FeedQuery
    {
        public CalendarQuery() { }
    }
}
