// Remplaçant de Google.GData.Extensions (éléments gd:* de la bibliothèque GData de Google) :
// nom, e-mails, téléphones, adresses, société, messagerie instantanée, propriétés étendues,
// relations (rel) et méthode de rappel, tels que 004_SynchronisationGmail2 les appelle.
using Newtonsoft.Json;

namespace Google.GData.Extensions
{
    /// <summary> Valeurs de l'attribut rel des éléments de contact. </summary>
    public static class ContactsRelationships
    {
        public const string IsWork = "http://schemas.google.com/g/2005#work";
        public const string IsHome = "http://schemas.google.com/g/2005#home";
        public const string IsOther = "http://schemas.google.com/g/2005#other";
        public const string IsMobile = "http://schemas.google.com/g/2005#mobile";
        public const string IsFax = "http://schemas.google.com/g/2005#fax";
        public const string IsHomeFax = "http://schemas.google.com/g/2005#home_fax";
    }

    /// <summary>
    /// Like the other classes in this file, Name is stored as JSON in the account's local files
    /// under the property names given here, whereas the GData library reads and writes these
    /// elements as gd:* Atom XML.
    /// </summary>
    public class Name
    {
        [JsonProperty("fullName")] public string FullName { get; set; }
        [JsonProperty("givenName")] public string GivenName { get; set; }
        [JsonProperty("familyName")] public string FamilyName { get; set; }
    }

    public class EMail
    {
        private EMail() { }
        public EMail(string initValue) { Address = initValue; }

        [JsonProperty("address")] public string Address { get; set; }
        [JsonProperty("rel")] public string Rel { get; set; }
        [JsonProperty("label")] public string Label { get; set; }
        [JsonProperty("primary")] public bool Primary { get; set; }
    }

    public class PhoneNumber
    {
        private PhoneNumber() { }
        public PhoneNumber(string initValue) { Value = initValue; }

        [JsonProperty("value")] public string Value { get; set; }
        [JsonProperty("rel")] public string Rel { get; set; }
        [JsonProperty("label")] public string Label { get; set; }
        [JsonProperty("primary")] public bool Primary { get; set; }

        [JsonIgnore] public bool Work { get { return Rel == ContactsRelationships.IsWork; } }
        [JsonIgnore] public bool Home { get { return Rel == ContactsRelationships.IsHome; } }
    }

    public class StructuredPostalAddress
    {
        [JsonProperty("street")] public string Street { get; set; }
        [JsonProperty("postcode")] public string Postcode { get; set; }
        [JsonProperty("city")] public string City { get; set; }
        [JsonProperty("rel")] public string Rel { get; set; }
        [JsonProperty("primary")] public bool Primary { get; set; }
    }

    public class Organization
    {
        [JsonProperty("name")] public string Name { get; set; }
        [JsonProperty("title")] public string Title { get; set; }
        [JsonProperty("rel")] public string Rel { get; set; }
        [JsonProperty("primary")] public bool Primary { get; set; }
    }

    public class IMAddress
    {
        [JsonProperty("address")] public string Address { get; set; }
        [JsonProperty("label")] public string Label { get; set; }
        [JsonProperty("primary")] public bool Primary { get; set; }
    }

    public class ExtendedProperty
    {
        private ExtendedProperty() { }
        public ExtendedProperty(string initValue, string initName)
        {
            Value = initValue;
            Name = initName;
        }

        [JsonProperty("name")] public string Name { get; set; }
        [JsonProperty("value")] public string Value { get; set; }
    }

    /// <summary> Rappel d'un événement d'agenda GData : seule l'énumération des méthodes est appelée. </summary>
    public class Reminder
    {
        /// <summary>
        /// Only the method enumeration is present in this stub; the library's Reminder also holds
        /// the other gd:reminder attributes, such as minutes, hours, days and method.
        /// </summary>
        public enum ReminderMethod
        {
            alert,
            all,
            email,
            none,
            sms,
            unspecified
        }
    }
}
