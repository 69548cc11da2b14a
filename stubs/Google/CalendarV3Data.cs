// Remplaçant de Google.Apis.Calendar.v3.Data (données de l'API Google Calendar v3) : agendas,
// liste d'agendas, événements, dates, rappels et propriétés étendues appelés par
// 004_SynchronisationGmail2. Les noms JSON sont ceux de l'API : le fichier evenements.json du
// compte se lit et s'écrit comme les réponses du service.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace Google.Apis.Calendar.v3.Data
{
    /// <summary>
    /// None of these classes implements IDirectResponseSchema, unlike the library's Calendar v3
    /// data classes.
    /// </summary>
    public class Calendar
    {
        [JsonProperty("id")] public virtual string Id { get; set; }
        [JsonProperty("summary")] public virtual string Summary { get; set; }
        [JsonProperty("description")] public virtual string Description { get; set; }
        [JsonProperty("timeZone")] public virtual string TimeZone { get; set; }
        [JsonProperty("kind")] public virtual string Kind { get; set; }
        [JsonProperty("etag")] public virtual string ETag { get; set; }
    }

    public class CalendarList
    {
        [JsonProperty("items")] public virtual IList<CalendarListEntry> Items { get; set; }
        [JsonProperty("kind")] public virtual string Kind { get; set; }
        [JsonProperty("etag")] public virtual string ETag { get; set; }
    }

    public class CalendarListEntry
    {
        [JsonProperty("accessRole")] public virtual string AccessRole { get; set; }
        [JsonProperty("colorId")] public virtual string ColorId { get; set; }
        [JsonProperty("description")] public virtual string Description { get; set; }
        [JsonProperty("id")] public virtual string Id { get; set; }
        [JsonProperty("kind")] public virtual string Kind { get; set; }
        [JsonProperty("location")] public virtual string Location { get; set; }
        [JsonProperty("primary")] public virtual bool? Primary { get; set; }
        [JsonProperty("summary")] public virtual string Summary { get; set; }
        [JsonProperty("timeZone")] public virtual string TimeZone { get; set; }
        [JsonProperty("etag")] public virtual string ETag { get; set; }
    }

    public class Events
    {
        [JsonProperty("items")] public virtual IList<Event> Items { get; set; }
        [JsonProperty("kind")] public virtual string Kind { get; set; }
        [JsonProperty("summary")] public virtual string Summary { get; set; }
        [JsonProperty("timeZone")] public virtual string TimeZone { get; set; }
        [JsonProperty("updated")] public virtual DateTime? Updated { get; set; }
        [JsonProperty("nextPageToken")] public virtual string NextPageToken { get; set; }
        [JsonProperty("etag")] public virtual string ETag { get; set; }
    }

    /// <summary>
    /// Only some of the API's event fields are kept (no attendees, organizer, colorId or htmlLink,
    /// among others). Json.NET skips unknown members by default, so reading a stored event and
    /// writing it back drops those fields.
    /// </summary>
    public class Event
    {
        [JsonProperty("id")] public virtual string Id { get; set; }
        [JsonProperty("kind")] public virtual string Kind { get; set; }
        [JsonProperty("etag")] public virtual string ETag { get; set; }
        [JsonProperty("status")] public virtual string Status { get; set; }
        [JsonProperty("created")] public virtual DateTime? Created { get; set; }
        [JsonProperty("updated")] public virtual DateTime? Updated { get; set; }
        [JsonProperty("summary")] public virtual string Summary { get; set; }
        [JsonProperty("description")] public virtual string Description { get; set; }
        [JsonProperty("location")] public virtual string Location { get; set; }
        [JsonProperty("start")] public virtual EventDateTime Start { get; set; }
        [JsonProperty("end")] public virtual EventDateTime End { get; set; }
        [JsonProperty("recurrence")] public virtual IList<string> Recurrence { get; set; }
        /// <summary> Pour une occurrence d'un événement périodique (SingleEvents) : l'id de la série. </summary>
        [JsonProperty("recurringEventId")] public virtual string RecurringEventId { get; set; }
        [JsonProperty("transparency")] public virtual string Transparency { get; set; }
        [JsonProperty("visibility")] public virtual string Visibility { get; set; }
        [JsonProperty("reminders")] public virtual RemindersData Reminders { get; set; }
        [JsonProperty("extendedProperties")] public virtual ExtendedPropertiesData ExtendedProperties { get; set; }

        public class RemindersData
        {
            [JsonProperty("overrides")] public virtual IList<EventReminder> Overrides { get; set; }
            [JsonProperty("useDefault")] public virtual bool? UseDefault { get; set; }
        }

        public class ExtendedPropertiesData
        {
            [JsonProperty("private")] public virtual IDictionary<string, string> Private__ { get; set; }
            [JsonProperty("shared")] public virtual IDictionary<string, string> Shared { get; set; }
        }
    }

    public class EventDateTime
    {
        /// <summary> Jour d'un événement sur la journée entière, "yyyy-MM-dd". </summary>
        [JsonProperty("date")] public virtual string Date { get; set; }
        [JsonProperty("dateTime")] public virtual DateTime? DateTime { get; set; }
        [JsonProperty("timeZone")] public virtual string TimeZone { get; set; }
    }

    public class EventReminder
    {
        [JsonProperty("method")] public virtual string Method { get; set; }
        [JsonProperty("minutes")] public virtual int? Minutes { get; set; }
        [JsonProperty("etag")] public virtual string ETag { get; set; }
    }
}
