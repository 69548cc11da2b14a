// Remplaçant de DevExpress.XtraScheduler (SchedulerStorage, Appointment, RecurrenceInfo, rappels,
// ressources, SchedulerControl ; DevExpress non servi). Le stockage tient vraiment ses rendez-vous :
// liés à une DataTable (Appointments.DataSource + Mappings + CustomFieldMappings), chaque propriété
// lit et écrit la colonne associée, Add ajoute une ligne, Delete la supprime ; la récurrence et les
// rappels sont rangés en XML dans leurs colonnes ; GetAppointments déroule les récurrences.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Text;
using System.Windows.Forms;
using System.Xml.Linq;

namespace DevExpress.XtraScheduler
{
    #region Enumérations

    public enum AppointmentType { Normal = 0, Pattern = 1, Occurrence = 2, ChangedOccurrence = 3, DeletedOccurrence = 4 }
    public enum RecurrenceType { Daily = 0, Weekly = 1, Monthly = 2, Yearly = 3, Minutely = 4, Hourly = 5 }
    public enum RecurrenceRange { NoEndDate = 0, OccurrenceCount = 1, EndByDate = 2 }
    public enum WeekOfMonth { None = 0, First = 1, Second = 2, Third = 3, Fourth = 4, Last = 5 }

    [Flags]
    public enum WeekDays
    {
        Sunday = 1, Monday = 2, Tuesday = 4, Wednesday = 8, Thursday = 16, Friday = 32, Saturday = 64,
        WeekendDays = Sunday | Saturday,
        WorkDays = Monday | Tuesday | Wednesday | Thursday | Friday,
        EveryDay = WeekendDays | WorkDays
    }

    #endregion

    #region Ressources

    /// <summary>Identifiant « aucune ressource » : ResourceId d'un rendez-vous sans ressource.</summary>
    public sealed class EmptyResourceId
    {
        internal static readonly EmptyResourceId Instance = new EmptyResourceId();
        private EmptyResourceId() { }
        public override string ToString() { return "ResourceEmpty"; }
    }

    public static class ResourceEmpty
    {
        public static object Id { get { return EmptyResourceId.Instance; } }
    }

    public class Resource
    {
        public Resource() { }
        public Resource(object id, string caption) { Id = id; Caption = caption; }
        public object Id { get; set; }
        public string Caption { get; set; } = "";
        public Color Color { get; set; }
    }

    public class ResourceCollection : Collection<Resource>
    {
        public Resource GetResourceById(object id)
        {
            foreach (Resource r in this) if (Equals(r.Id, id)) return r;
            return null;
        }
    }

    public class ResourceMappingInfo
    {
        public string Id { get; set; } = "";
        public string Caption { get; set; } = "";
        public string Color { get; set; } = "";
    }

    /// <summary>Ressources du stockage : tenues en liste, ou lues de leur source de données (Mappings).</summary>
    public class ResourceStorage
    {
        private readonly ResourceCollection m_Liste = new ResourceCollection();
        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
        public ResourceMappingInfo Mappings { get; } = new ResourceMappingInfo();

        public ResourceCollection Items
        {
            get
            {
                DataTable table = AppointmentStorage.TableDe(DataSource, DataMember);
                if (table == null || string.IsNullOrEmpty(Mappings.Id)) return m_Liste;
                ResourceCollection lst = new ResourceCollection();
                foreach (DataRow row in table.Rows)
                {
                    if (row.RowState == DataRowState.Deleted) continue;
                    Resource r = new Resource(row[Mappings.Id], "");
                    if (!string.IsNullOrEmpty(Mappings.Caption) && table.Columns.Contains(Mappings.Caption)) r.Caption = Convert.ToString(row[Mappings.Caption]);
                    if (!string.IsNullOrEmpty(Mappings.Color) && table.Columns.Contains(Mappings.Color) && row[Mappings.Color] != DBNull.Value) r.Color = Color.FromArgb(Convert.ToInt32(row[Mappings.Color]));
                    lst.Add(r);
                }
                return lst;
            }
        }

        public int Count { get { return Items.Count; } }
        public void Add(Resource resource) { m_Liste.Add(resource); }
        public Resource CreateResource(object id) { return new Resource(id, ""); }
        public Resource CreateResource(object id, string caption) { return new Resource(id, caption); }
    }

    #endregion

    #region Étiquettes et statuts (style : ne font que garder leur valeur)

    public class AppointmentLabel
    {
        public AppointmentLabel(Color color, string displayName) { Color = color; DisplayName = displayName; MenuCaption = displayName; }
        public AppointmentLabel(Color color, string displayName, string menuCaption) { Color = color; DisplayName = displayName; MenuCaption = menuCaption; }
        public Color Color { get; set; }
        public string DisplayName { get; set; }
        public string MenuCaption { get; set; }
    }

    public class AppointmentLabelCollection : Collection<AppointmentLabel>
    {
        public int Add(Color color, string displayName) { Add(new AppointmentLabel(color, displayName)); return Count - 1; }
        public int Add(Color color, string displayName, string menuCaption) { Add(new AppointmentLabel(color, displayName, menuCaption)); return Count - 1; }
    }

    public class AppointmentStatus : AppointmentLabel
    {
        public AppointmentStatus(Color color, string displayName) : base(color, displayName) { }
        public AppointmentStatus(Color color, string displayName, string menuCaption) : base(color, displayName, menuCaption) { }
    }

    public class AppointmentStatusCollection : Collection<AppointmentStatus>
    {
        public int Add(Color color, string displayName) { Add(new AppointmentStatus(color, displayName)); return Count - 1; }
        public int Add(Color color, string displayName, string menuCaption) { Add(new AppointmentStatus(color, displayName, menuCaption)); return Count - 1; }
    }

    #endregion

    #region Correspondances avec la source de données

    /// <summary>Nom de la colonne de chaque membre du rendez-vous (vide : membre non lié).</summary>
    public class AppointmentMappingInfo
    {
        public string AppointmentId { get; set; } = "";
        public string AllDay { get; set; } = "";
        public string Description { get; set; } = "";
        public string End { get; set; } = "";
        public string Label { get; set; } = "";
        public string Location { get; set; } = "";
        public string RecurrenceInfo { get; set; } = "";
        public string ReminderInfo { get; set; } = "";
        public string ResourceId { get; set; } = "";
        public string Start { get; set; } = "";
        public string Status { get; set; } = "";
        public string Subject { get; set; } = "";
        public string Type { get; set; } = "";

        internal string Colonne(string membre)
        {
            switch (membre)
            {
                case "AppointmentId": return AppointmentId;
                case "AllDay": return AllDay;
                case "Description": return Description;
                case "End": return End;
                case "Label": return Label;
                case "Location": return Location;
                case "RecurrenceInfo": return RecurrenceInfo;
                case "ReminderInfo": return ReminderInfo;
                case "ResourceId": return ResourceId;
                case "Start": return Start;
                case "Status": return Status;
                case "Subject": return Subject;
                case "Type": return Type;
            }
            return null;
        }

        internal static readonly string[] Membres = { "AppointmentId", "AllDay", "Description", "End", "Label", "Location", "RecurrenceInfo", "ReminderInfo", "ResourceId", "Start", "Status", "Subject", "Type" };
    }

    public class AppointmentCustomFieldMapping
    {
        public AppointmentCustomFieldMapping() { }
        public AppointmentCustomFieldMapping(string name, string member) { Name = name; Member = member; }
        public string Name { get; set; }
        public string Member { get; set; }
    }

    public class AppointmentCustomFieldMappingCollection : Collection<AppointmentCustomFieldMapping>
    {
        public AppointmentCustomFieldMapping this[string name]
        {
            get
            {
                foreach (AppointmentCustomFieldMapping m in this) if (string.Equals(m.Name, name, StringComparison.Ordinal)) return m;
                return null;
            }
        }
    }

    #endregion

    #region Collections de rendez-vous

    public class AppointmentBaseCollection : Collection<Appointment>
    {
    }

    public class AppointmentCollection : AppointmentBaseCollection
    {
    }

    /// <summary>Identifiants de ressources d'un rendez-vous ; toute modification est reportée sur le rendez-vous.</summary>
    public class AppointmentResourceIdCollection : Collection<object>
    {
        private readonly Action<AppointmentResourceIdCollection> m_Modifie;
        private bool m_blnChargement;

        internal AppointmentResourceIdCollection(IEnumerable<object> ids, Action<AppointmentResourceIdCollection> modifie)
        {
            m_blnChargement = true;
            foreach (object id in ids) Add(id);
            m_blnChargement = false;
            m_Modifie = modifie;
        }

        private void Signaler() { if (!m_blnChargement && m_Modifie != null) m_Modifie(this); }
        protected override void InsertItem(int index, object item) { base.InsertItem(index, item); Signaler(); }
        protected override void SetItem(int index, object item) { base.SetItem(index, item); Signaler(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Signaler(); }
        protected override void ClearItems() { base.ClearItems(); Signaler(); }
    }

    /// <summary>Champs personnalisés : lus et écrits dans la colonne que CustomFieldMappings leur associe.</summary>
    public class CustomFieldCollection
    {
        private readonly Appointment m_Rdv;
        internal CustomFieldCollection(Appointment rdv) { m_Rdv = rdv; }
        public object this[string name]
        {
            get { return m_Rdv.LireChampPerso(name); }
            set { m_Rdv.EcrireChampPerso(name, value); }
        }
    }

    #endregion

    #region Rappels

    /// <summary>
    /// In DevExpress, the storage watches reminders and raises ReminderAlert when an AlertTime
    /// passes. In this stub, a Reminder only holds its delay before Start and writes that delay
    /// back to the ReminderInfo column; no timer runs and no alert is ever raised.
    /// </summary>
    public class Reminder
    {
        private readonly Appointment m_Rdv;
        private TimeSpan m_Delai = TimeSpan.FromMinutes(15);

        internal Reminder(Appointment rdv) { m_Rdv = rdv; }
        internal Reminder(Appointment rdv, TimeSpan delai) { m_Rdv = rdv; m_Delai = delai; }

        public Appointment Appointment { get { return m_Rdv; } }

        public TimeSpan TimeBeforeStart
        {
            get { return m_Delai; }
            set { m_Delai = value; m_Rdv.RappelsModifies(this); }
        }

        public DateTime AlertTime
        {
            get { return m_Rdv.Start - m_Delai; }
            set { TimeBeforeStart = m_Rdv.Start - value; }
        }
    }

    public class ReminderCollection : Collection<Reminder>
    {
        private readonly Appointment m_Rdv;
        private bool m_blnChargement;

        internal ReminderCollection(Appointment rdv, IEnumerable<Reminder> rappels)
        {
            m_Rdv = rdv;
            m_blnChargement = true;
            foreach (Reminder r in rappels) Add(r);
            m_blnChargement = false;
        }

        private void Signaler() { if (!m_blnChargement) m_Rdv.RappelsModifies(null); }
        protected override void InsertItem(int index, Reminder item) { base.InsertItem(index, item); Signaler(); }
        protected override void SetItem(int index, Reminder item) { base.SetItem(index, item); Signaler(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Signaler(); }
        protected override void ClearItems() { base.ClearItems(); Signaler(); }
    }

    #endregion

    #region Récurrence

    /// <summary>Règle de récurrence ; toute modification est reportée sur le rendez-vous (colonne RecurrenceInfo en XML).</summary>
    public class RecurrenceInfo
    {
        private const string FORMAT_DATE = "MM/dd/yyyy HH:mm:ss";
        private RecurrenceType m_Type = RecurrenceType.Daily;
        private RecurrenceRange m_Range = RecurrenceRange.NoEndDate;
        private WeekDays m_WeekDays = WeekDays.EveryDay;
        private WeekOfMonth m_WeekOfMonth = WeekOfMonth.None;
        private int m_OccurrenceCount = 1;
        private int m_Periodicity = 1;
        private int m_DayNumber = 1;
        private int m_Month = 1;
        private DateTime m_Start;
        private DateTime m_End;
        private bool m_blnChargement;
        internal Action Modifie;

        public RecurrenceInfo() { Id = Guid.NewGuid(); }

        public Guid Id { get; private set; }
        public RecurrenceType Type { get { return m_Type; } set { m_Type = value; Signaler(); } }
        public RecurrenceRange Range { get { return m_Range; } set { m_Range = value; Signaler(); } }
        public WeekDays WeekDays { get { return m_WeekDays; } set { m_WeekDays = value; Signaler(); } }
        public WeekOfMonth WeekOfMonth { get { return m_WeekOfMonth; } set { m_WeekOfMonth = value; Signaler(); } }
        public int OccurrenceCount { get { return m_OccurrenceCount; } set { m_OccurrenceCount = value; Signaler(); } }
        public int Periodicity { get { return m_Periodicity; } set { m_Periodicity = value; Signaler(); } }
        public int DayNumber { get { return m_DayNumber; } set { m_DayNumber = value; Signaler(); } }
        public int Month { get { return m_Month; } set { m_Month = value; Signaler(); } }

        /// <summary>Début de la série ; jour et mois de référence (DayNumber, Month) suivent ce début.</summary>
        public DateTime Start
        {
            get { return m_Start; }
            set { m_Start = value; m_DayNumber = value.Day; m_Month = value.Month; Signaler(); }
        }

        public DateTime End { get { return m_End; } set { m_End = value; Signaler(); } }

        private void Signaler() { if (!m_blnChargement && Modifie != null) Modifie(); }

        public string ToXml()
        {
            CultureInfo ci = CultureInfo.InvariantCulture;
            XElement x = new XElement("RecurrenceInfo",
                new XAttribute("Start", m_Start.ToString(FORMAT_DATE, ci)),
                new XAttribute("End", m_End.ToString(FORMAT_DATE, ci)),
                new XAttribute("DayNumber", m_DayNumber),
                new XAttribute("WeekOfMonth", (int)m_WeekOfMonth),
                new XAttribute("WeekDays", (int)m_WeekDays),
                new XAttribute("Id", Id.ToString()),
                new XAttribute("Month", m_Month),
                new XAttribute("OccurrenceCount", m_OccurrenceCount),
                new XAttribute("Periodicity", m_Periodicity),
                new XAttribute("Range", (int)m_Range),
                new XAttribute("Type", (int)m_Type),
                new XAttribute("Version", 1));
            return x.ToString(SaveOptions.DisableFormatting);
        }

        /// <summary>Relit la règle écrite par ToXml ; les attributs absents gardent leur valeur par défaut.</summary>
        public void FromXml(string val)
        {
            XElement x = XElement.Parse(val);
            m_blnChargement = true;
            try
            {
                Id = Attribut(x, "Id", s => new Guid(s), Id);
                m_Start = Attribut(x, "Start", LireDate, m_Start);
                m_End = Attribut(x, "End", LireDate, m_End);
                m_DayNumber = Attribut(x, "DayNumber", int.Parse, m_Start == DateTime.MinValue ? 1 : m_Start.Day);
                m_Month = Attribut(x, "Month", int.Parse, m_Start == DateTime.MinValue ? 1 : m_Start.Month);
                m_WeekOfMonth = (WeekOfMonth)Attribut(x, "WeekOfMonth", int.Parse, (int)m_WeekOfMonth);
                m_WeekDays = (WeekDays)Attribut(x, "WeekDays", int.Parse, (int)m_WeekDays);
                m_OccurrenceCount = Attribut(x, "OccurrenceCount", int.Parse, m_OccurrenceCount);
                m_Periodicity = Attribut(x, "Periodicity", int.Parse, m_Periodicity);
                m_Range = (RecurrenceRange)Attribut(x, "Range", int.Parse, (int)m_Range);
                m_Type = (RecurrenceType)Attribut(x, "Type", int.Parse, (int)m_Type);
            }
            finally { m_blnChargement = false; }
        }

        private static T Attribut<T>(XElement x, string nom, Func<string, T> lire, T defaut)
        {
            XAttribute a = x.Attribute(nom);
            return a == null || a.Value == "" ? defaut : lire(a.Value);
        }

        private static DateTime LireDate(string s)
        {
            DateTime d;
            if (DateTime.TryParseExact(s, FORMAT_DATE, CultureInfo.InvariantCulture, DateTimeStyles.None, out d)) return d;
            return DateTime.Parse(s, CultureInfo.InvariantCulture);
        }

        #region Déroulement des occurrences

        /// <summary>Débuts des occurrences, dans l'ordre, jusqu'à la fin de la série ou jusqu'à dtmJusque.</summary>
        internal IEnumerable<DateTime> Debuts(DateTime dtmJusque)
        {
            int intNombre = 0;
            int intPas = Math.Max(1, m_Periodicity);
            DateTime debut = m_Start;
            for (int k = 0; k < 100000; k++)
            {
                foreach (DateTime d in DebutsDuPas(debut, k, intPas))
                {
                    if (d < debut) continue;
                    if (m_Range == RecurrenceRange.OccurrenceCount && intNombre >= m_OccurrenceCount) yield break;
                    if (m_Range == RecurrenceRange.EndByDate && d.Date > m_End.Date) yield break;
                    if (d > dtmJusque) yield break;
                    intNombre++;
                    yield return d;
                }
            }
        }

        private IEnumerable<DateTime> DebutsDuPas(DateTime debut, int k, int intPas)
        {
            TimeSpan heure = debut.TimeOfDay;
            switch (m_Type)
            {
                case RecurrenceType.Minutely:
                    yield return debut.AddMinutes((double)k * intPas);
                    break;
                case RecurrenceType.Hourly:
                    yield return debut.AddHours((double)k * intPas);
                    break;
                case RecurrenceType.Daily:
                    if (m_WeekDays == WeekDays.WorkDays)
                    {
                        DateTime jour = debut.Date.AddDays(k);
                        if (JourInclus(jour)) yield return jour + heure;
                    }
                    else
                        yield return debut.AddDays((double)k * intPas);
                    break;
                case RecurrenceType.Weekly:
                    DateTime semaine = debut.Date.AddDays(-(int)debut.DayOfWeek).AddDays(7.0 * k * intPas);
                    for (int j = 0; j < 7; j++)
                    {
                        DateTime jour = semaine.AddDays(j);
                        if (JourInclus(jour)) yield return jour + heure;
                    }
                    break;
                case RecurrenceType.Monthly:
                    DateTime mois = new DateTime(debut.Year, debut.Month, 1).AddMonths(k * intPas);
                    yield return JourDuMois(mois.Year, mois.Month) + heure;
                    break;
                case RecurrenceType.Yearly:
                    int annee = debut.Year + k * intPas;
                    if (annee > 9998) yield break;
                    yield return JourDuMois(annee, Math.Min(12, Math.Max(1, m_Month))) + heure;
                    break;
            }
        }

        private bool JourInclus(DateTime jour)
        {
            return ((int)m_WeekDays & (1 << (int)jour.DayOfWeek)) != 0;
        }

        /// <summary>Jour DayNumber du mois, ou le n-ième jour de WeekDays quand WeekOfMonth est donné.</summary>
        private DateTime JourDuMois(int annee, int mois)
        {
            int intJours = DateTime.DaysInMonth(annee, mois);
            if (m_WeekOfMonth == WeekOfMonth.None)
                return new DateTime(annee, mois, Math.Min(Math.Max(1, m_DayNumber), intJours));
            List<DateTime> lst = new List<DateTime>();
            for (int j = 1; j <= intJours; j++)
            {
                DateTime jour = new DateTime(annee, mois, j);
                if (JourInclus(jour)) lst.Add(jour);
            }
            if (lst.Count == 0) return new DateTime(annee, mois, 1);
            if (m_WeekOfMonth == WeekOfMonth.Last) return lst[lst.Count - 1];
            return lst[Math.Min((int)m_WeekOfMonth - 1, lst.Count - 1)];
        }

        #endregion
    }

    #endregion

    #region Rendez-vous

    /// <summary>
    /// Rendez-vous. Ajouté à un stockage lié, chaque membre associé lit et écrit sa colonne
    /// de la ligne ; sinon il garde ses valeurs lui-même.
    /// </summary>
    public class Appointment
    {
        private readonly Dictionary<string, object> m_Valeurs = new Dictionary<string, object>();
        private readonly Dictionary<string, object> m_ChampsPerso = new Dictionary<string, object>();
        private readonly CustomFieldCollection m_CustomFields;
        internal AppointmentStorage m_Conteneur;
        internal DataRow m_Ligne;
        private AppointmentType m_Type;
        private RecurrenceInfo m_Recurrence;
        private string m_XmlRecurrenceLu;
        private ReminderCollection m_Rappels;
        private string m_XmlRappelsLu;
        private Appointment m_Modele;
        private int m_IndexOccurrence = -1;

        internal Appointment() : this(AppointmentType.Normal) { }

        internal Appointment(AppointmentType type)
        {
            m_Type = type;
            m_CustomFields = new CustomFieldCollection(this);
        }

        #region Lecture / écriture des membres

        private string Colonne(string membre)
        {
            if (m_Ligne == null || m_Conteneur == null) return null;
            string nom = m_Conteneur.Mappings.Colonne(membre);
            if (string.IsNullOrEmpty(nom) || !m_Ligne.Table.Columns.Contains(nom)) return null;
            return nom;
        }

        private object Lire(string membre)
        {
            string col = Colonne(membre);
            if (col != null)
            {
                object v = m_Ligne[col];
                return v == DBNull.Value ? null : v;
            }
            object val;
            return m_Valeurs.TryGetValue(membre, out val) ? val : null;
        }

        private void Ecrire(string membre, object valeur)
        {
            string col = Colonne(membre);
            if (col != null) m_Ligne[col] = VersColonne(m_Ligne.Table.Columns[col], valeur);
            else m_Valeurs[membre] = valeur;
        }

        internal static object VersColonne(DataColumn col, object valeur)
        {
            if (valeur == null || valeur == DBNull.Value) return DBNull.Value;
            if (col.DataType == typeof(object) || col.DataType.IsInstanceOfType(valeur)) return valeur;
            if (valeur is IConvertible) return Convert.ChangeType(valeur, col.DataType, CultureInfo.InvariantCulture);
            return valeur;
        }

        private string LireTexte(string membre)
        {
            object v = Lire(membre);
            return v == null ? "" : Convert.ToString(v, CultureInfo.InvariantCulture);
        }

        private DateTime LireDate(string membre)
        {
            object v = Lire(membre);
            return v == null ? DateTime.MinValue : Convert.ToDateTime(v, CultureInfo.InvariantCulture);
        }

        private int LireEntier(string membre)
        {
            object v = Lire(membre);
            return v == null ? 0 : Convert.ToInt32(v, CultureInfo.InvariantCulture);
        }

        internal object LireChampPerso(string nom)
        {
            string col = ColonneChampPerso(nom);
            if (col != null) return m_Ligne[col];
            object v;
            if (m_ChampsPerso.TryGetValue(nom, out v)) return v;
            return m_Modele != null ? m_Modele.LireChampPerso(nom) : null;
        }

        internal void EcrireChampPerso(string nom, object valeur)
        {
            string col = ColonneChampPerso(nom);
            if (col != null) m_Ligne[col] = VersColonne(m_Ligne.Table.Columns[col], valeur);
            else m_ChampsPerso[nom] = valeur;
        }

        private string ColonneChampPerso(string nom)
        {
            if (m_Ligne == null || m_Conteneur == null) return null;
            AppointmentCustomFieldMapping m = m_Conteneur.CustomFieldMappings[nom];
            if (m == null || string.IsNullOrEmpty(m.Member) || !m_Ligne.Table.Columns.Contains(m.Member)) return null;
            return m.Member;
        }

        /// <summary>Rattache le rendez-vous à sa ligne : les valeurs tenues jusque-là passent dans les colonnes associées.</summary>
        internal void Lier(AppointmentStorage conteneur, DataRow ligne)
        {
            m_Conteneur = conteneur;
            m_Ligne = ligne;
            foreach (string membre in new List<string>(m_Valeurs.Keys))
            {
                if (Colonne(membre) == null) continue;
                object v = m_Valeurs[membre];
                m_Valeurs.Remove(membre);
                Ecrire(membre, v);
            }
            foreach (string nom in new List<string>(m_ChampsPerso.Keys))
            {
                if (ColonneChampPerso(nom) == null) continue;
                object v = m_ChampsPerso[nom];
                m_ChampsPerso.Remove(nom);
                EcrireChampPerso(nom, v);
            }
            if (Colonne("Type") != null) Ecrire("Type", (int)m_Type);
            if (m_Recurrence != null) EnregistrerRecurrence();
            if (m_Rappels != null) RappelsModifies(null);
        }

        /// <summary>Détache le rendez-vous de sa ligne en gardant ses valeurs.</summary>
        internal void Detacher()
        {
            if (m_Ligne == null) return;
            RecurrenceInfo rec = RecurrenceInfo;
            ReminderCollection rappels = Reminders;
            m_Type = Type;
            foreach (string membre in AppointmentMappingInfo.Membres)
                if (Colonne(membre) != null) m_Valeurs[membre] = Lire(membre);
            foreach (AppointmentCustomFieldMapping m in m_Conteneur.CustomFieldMappings)
                if (ColonneChampPerso(m.Name) != null) m_ChampsPerso[m.Name] = LireChampPerso(m.Name);
            m_Ligne = null;
            m_Recurrence = rec;
            m_Rappels = rappels;
        }

        #endregion

        #region Membres appelés

        public object Id { get { return Lire("AppointmentId"); } }
        public string Subject { get { return LireTexte("Subject"); } set { Ecrire("Subject", value); } }
        public string Description { get { return LireTexte("Description"); } set { Ecrire("Description", value); } }
        public string Location { get { return LireTexte("Location"); } set { Ecrire("Location", value); } }
        public bool AllDay { get { object v = Lire("AllDay"); return v != null && Convert.ToBoolean(v); } set { Ecrire("AllDay", value); } }
        public int LabelId { get { return LireEntier("Label"); } set { Ecrire("Label", value); } }
        public int StatusId { get { return LireEntier("Status"); } set { Ecrire("Status", value); } }
        public DateTime End { get { return LireDate("End"); } set { Ecrire("End", value); } }

        /// <summary>Début ; pour une série, le début de la règle suit.</summary>
        public DateTime Start
        {
            get { return LireDate("Start"); }
            set
            {
                Ecrire("Start", value);
                if (Type == AppointmentType.Pattern && RecurrenceInfo.Start != value) RecurrenceInfo.Start = value;
            }
        }

        public TimeSpan Duration
        {
            get { return End - Start; }
            set { End = Start + value; }
        }

        public AppointmentType Type
        {
            get
            {
                object v = Colonne("Type") != null ? Lire("Type") : null;
                return v == null ? m_Type : (AppointmentType)Convert.ToInt32(v, CultureInfo.InvariantCulture);
            }
        }

        public bool IsRecurring { get { return Type != AppointmentType.Normal; } }
        public Appointment RecurrencePattern { get { return m_Modele; } }
        public int RecurrenceIndex { get { return m_IndexOccurrence; } }
        public CustomFieldCollection CustomFields { get { return m_CustomFields; } }

        /// <summary>Ressource : la valeur de la colonne (ou la première de la liste partagée), EmptyResourceId sinon.</summary>
        public object ResourceId
        {
            get
            {
                List<object> ids = LireRessources();
                return ids.Count == 0 ? ResourceEmpty.Id : ids[0];
            }
            set
            {
                List<object> ids = new List<object>();
                if (value != null && !(value is EmptyResourceId)) ids.Add(value);
                EcrireRessources(ids);
            }
        }

        public AppointmentResourceIdCollection ResourceIds
        {
            get { return new AppointmentResourceIdCollection(LireRessources(), c => EcrireRessources(new List<object>(c))); }
        }

        private bool RessourcesPartagees { get { return m_Conteneur != null && m_Conteneur.ResourceSharing; } }

        private List<object> LireRessources()
        {
            List<object> ids = new List<object>();
            object v = Lire("ResourceId");
            if (v == null || v is EmptyResourceId) return ids;
            string s = v as string;
            if (s != null && s.TrimStart().StartsWith("<ResourceIds", StringComparison.Ordinal))
            {
                foreach (XElement e in XElement.Parse(s).Elements("ResourceId"))
                {
                    string strType = (string)e.Attribute("Type");
                    string strValeur = (string)e.Attribute("Value");
                    Type t = string.IsNullOrEmpty(strType) ? null : System.Type.GetType(strType);
                    ids.Add(t == null ? strValeur : Convert.ChangeType(strValeur, t, CultureInfo.InvariantCulture));
                }
                return ids;
            }
            if (s == null || s != "") ids.Add(v);
            return ids;
        }

        private void EcrireRessources(List<object> ids)
        {
            if (!RessourcesPartagees)
            {
                Ecrire("ResourceId", ids.Count == 0 ? null : ids[0]);
                return;
            }
            XElement x = new XElement("ResourceIds");
            foreach (object id in ids)
                x.Add(new XElement("ResourceId", new XAttribute("Type", id.GetType().FullName), new XAttribute("Value", Convert.ToString(id, CultureInfo.InvariantCulture))));
            Ecrire("ResourceId", ids.Count == 0 ? null : x.ToString());
        }

        /// <summary>Règle de récurrence d'une série (Nothing pour un rendez-vous simple), rangée en XML dans sa colonne.</summary>
        public RecurrenceInfo RecurrenceInfo
        {
            get
            {
                if (m_Modele != null) return m_Modele.RecurrenceInfo;
                if (Colonne("RecurrenceInfo") != null)
                {
                    string xml = LireTexte("RecurrenceInfo");
                    if (xml == "") { m_XmlRecurrenceLu = null; if (Type != AppointmentType.Pattern) return null; }
                    else if (m_Recurrence == null || xml != m_XmlRecurrenceLu)
                    {
                        RecurrenceInfo rec = new RecurrenceInfo();
                        rec.FromXml(xml);
                        rec.Modifie = EnregistrerRecurrence;
                        m_Recurrence = rec;
                        m_XmlRecurrenceLu = xml;
                        return m_Recurrence;
                    }
                    else return m_Recurrence;
                }
                if (m_Recurrence == null && Type == AppointmentType.Pattern)
                {
                    m_Recurrence = new RecurrenceInfo();
                    m_Recurrence.Start = Start;
                    m_Recurrence.Modifie = EnregistrerRecurrence;
                    EnregistrerRecurrence();
                }
                return m_Recurrence;
            }
        }

        private void EnregistrerRecurrence()
        {
            if (Colonne("RecurrenceInfo") == null || m_Recurrence == null) return;
            m_XmlRecurrenceLu = m_Recurrence.ToXml();
            Ecrire("RecurrenceInfo", m_XmlRecurrenceLu);
        }

        public ReminderCollection Reminders
        {
            get
            {
                if (Colonne("ReminderInfo") != null)
                {
                    string xml = LireTexte("ReminderInfo");
                    if (m_Rappels == null || xml != m_XmlRappelsLu)
                    {
                        m_Rappels = new ReminderCollection(this, LireRappels(xml));
                        m_XmlRappelsLu = xml;
                    }
                }
                else if (m_Rappels == null)
                    m_Rappels = new ReminderCollection(this, new Reminder[0]);
                return m_Rappels;
            }
        }

        public Reminder Reminder { get { ReminderCollection r = Reminders; return r.Count == 0 ? null : r[0]; } }
        public bool HasReminder { get { return Reminders.Count > 0; } }
        public Reminder CreateNewReminder() { return new Reminder(this); }

        private List<Reminder> LireRappels(string xml)
        {
            List<Reminder> lst = new List<Reminder>();
            if (xml == "") return lst;
            foreach (XElement e in XElement.Parse(xml).DescendantsAndSelf("Reminder"))
            {
                string strDelai = (string)e.Attribute("TimeBeforeStart");
                string strAlerte = (string)e.Attribute("AlertTime");
                TimeSpan delai = TimeSpan.FromMinutes(15);
                if (!string.IsNullOrEmpty(strDelai)) delai = TimeSpan.Parse(strDelai, CultureInfo.InvariantCulture);
                else if (!string.IsNullOrEmpty(strAlerte)) delai = Start - DateTime.Parse(strAlerte, CultureInfo.InvariantCulture);
                lst.Add(new Reminder(this, delai));
            }
            return lst;
        }

        /// <summary>Range les rappels en XML dans leur colonne (quand le rendez-vous est lié).</summary>
        internal void RappelsModifies(Reminder rappel)
        {
            if (Colonne("ReminderInfo") == null || m_Rappels == null) return;
            if (rappel != null && !m_Rappels.Contains(rappel)) return;
            string xml = "";
            if (m_Rappels.Count > 0)
            {
                XElement x = new XElement("Reminders");
                foreach (Reminder r in m_Rappels)
                    x.Add(new XElement("Reminder",
                        new XAttribute("AlertTime", (Start - r.TimeBeforeStart).ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture)),
                        new XAttribute("TimeBeforeStart", r.TimeBeforeStart.ToString("c", CultureInfo.InvariantCulture))));
                xml = x.ToString(SaveOptions.DisableFormatting);
            }
            m_XmlRappelsLu = xml;
            Ecrire("ReminderInfo", xml == "" ? null : xml);
        }

        /// <summary>Ligne de la source de données qui porte le rendez-vous (Nothing s'il n'est pas lié).</summary>
        public object GetRow(SchedulerStorage storage)
        {
            return m_Ligne;
        }

        public void Delete()
        {
            if (m_Conteneur != null) m_Conteneur.Remove(this);
        }

        #endregion

        /// <summary>Occurrence n° index d'une série, commençant à debut.</summary>
        internal Appointment CreerOccurrence(int index, DateTime debut)
        {
            // Occurrences are built again on each GetAppointments call and are neither stored nor
            // tied to a row. Setting Subject, Start or any other member on one changes only that
            // copy, and its Delete does nothing because m_Conteneur stays null. DevExpress instead
            // turns such an edit or deletion into a ChangedOccurrence or DeletedOccurrence
            // exception of the series.
            Appointment occ = new Appointment(AppointmentType.Occurrence);
            occ.m_Modele = this;
            occ.m_IndexOccurrence = index;
            foreach (string membre in new[] { "Subject", "Description", "Location", "AllDay", "Label", "Status", "ResourceId" })
                occ.m_Valeurs[membre] = Lire(membre);
            occ.m_Valeurs["Start"] = debut;
            occ.m_Valeurs["End"] = debut + Duration;
            return occ;
        }
    }

    #endregion

    #region Stockage

    /// <summary>Rendez-vous du stockage : tenus en liste, ou lignes de la DataTable de DataSource.</summary>
    public class AppointmentStorage
    {
        private readonly SchedulerStorage m_Stockage;
        private readonly List<Appointment> m_Liste = new List<Appointment>();
        private Dictionary<DataRow, Appointment> m_dicLignes = new Dictionary<DataRow, Appointment>();

        internal AppointmentStorage(SchedulerStorage stockage) { m_Stockage = stockage; }

        public object DataSource { get; set; }
        public string DataMember { get; set; } = "";
        public AppointmentMappingInfo Mappings { get; } = new AppointmentMappingInfo();
        public AppointmentCustomFieldMappingCollection CustomFieldMappings { get; } = new AppointmentCustomFieldMappingCollection();
        public bool ResourceSharing { get; set; }
        public AppointmentLabelCollection Labels { get; } = new AppointmentLabelCollection();
        public AppointmentStatusCollection Statuses { get; } = new AppointmentStatusCollection();

        internal DataTable Table { get { return TableDe(DataSource, DataMember); } }

        internal static DataTable TableDe(object source, string membre)
        {
            BindingSource bs = source as BindingSource;
            if (bs != null)
            {
                DataView vue = bs.List as DataView;
                if (vue != null) return vue.Table;
                source = bs.DataSource;
                membre = bs.DataMember;
            }
            if (source is DataTable) return (DataTable)source;
            if (source is DataView) return ((DataView)source).Table;
            DataSet ds = source as DataSet;
            if (ds != null)
            {
                if (!string.IsNullOrEmpty(membre)) return ds.Tables[membre];
                return ds.Tables.Count > 0 ? ds.Tables[0] : null;
            }
            return null;
        }

        /// <summary>Les rendez-vous actuels (séries et rendez-vous simples), dans l'ordre des lignes.</summary>
        public AppointmentCollection Items
        {
            get
            {
                AppointmentCollection lst = new AppointmentCollection();
                DataTable table = Table;
                if (table == null)
                {
                    foreach (Appointment a in m_Liste) lst.Add(a);
                    return lst;
                }
                Dictionary<DataRow, Appointment> dic = new Dictionary<DataRow, Appointment>();
                foreach (DataRow row in table.Rows)
                {
                    if (row.RowState == DataRowState.Deleted || row.RowState == DataRowState.Detached) continue;
                    Appointment apt;
                    if (!m_dicLignes.TryGetValue(row, out apt))
                    {
                        apt = new Appointment();
                        apt.m_Conteneur = this;
                        apt.m_Ligne = row;
                    }
                    dic[row] = apt;
                    lst.Add(apt);
                }
                m_dicLignes = dic;
                return lst;
            }
        }

        public int Count { get { return Items.Count; } }
        public Appointment this[int index] { get { return Items[index]; } }

        public Appointment CreateAppointment(AppointmentType type)
        {
            Appointment apt = new Appointment(type);
            apt.m_Conteneur = this;
            return apt;
        }

        /// <summary>Ajoute le rendez-vous : une nouvelle ligne dans la table liée, ou dans la liste.</summary>
        public int Add(Appointment apt)
        {
            DataTable table = Table;
            if (table == null)
            {
                if (!m_Liste.Contains(apt)) m_Liste.Add(apt);
                apt.m_Conteneur = this;
                return m_Liste.IndexOf(apt);
            }
            if (apt.m_Ligne != null && apt.m_Conteneur == this) return table.Rows.IndexOf(apt.m_Ligne);
            DataRow row = table.NewRow();
            apt.Lier(this, row);
            table.Rows.Add(row);
            m_dicLignes[row] = apt;
            return table.Rows.IndexOf(row);
        }

        /// <summary>Retire le rendez-vous : sa ligne est supprimée (Delete), il garde ses valeurs.</summary>
        public void Remove(Appointment apt)
        {
            if (apt.m_Ligne != null && apt.m_Conteneur == this)
            {
                DataRow row = apt.m_Ligne;
                apt.Detacher();
                m_dicLignes.Remove(row);
                row.Delete();
            }
            m_Liste.Remove(apt);
            apt.m_Conteneur = null;
        }
    }

    /// <summary>Stockage du planning : ses rendez-vous et ses ressources.</summary>
    public class SchedulerStorage : Component, ISupportInitialize
    {
        /// <summary>
        /// DevExpress SchedulerStorage raises events such as AppointmentsInserted,
        /// AppointmentsChanged and AppointmentsDeleted. This stub declares none of them, so adding,
        /// changing or removing an appointment notifies no other code.
        /// </summary>
        private readonly AppointmentStorage m_Appointments;
        private readonly ResourceStorage m_Resources = new ResourceStorage();

        public SchedulerStorage() { m_Appointments = new AppointmentStorage(this); }
        public SchedulerStorage(IContainer container) : this() { container?.Add(this); }

        public AppointmentStorage Appointments { get { return m_Appointments; } }
        public ResourceStorage Resources { get { return m_Resources; } }

        public Appointment CreateAppointment(AppointmentType type) { return m_Appointments.CreateAppointment(type); }

        public Appointment CreateAppointment(AppointmentType type, DateTime start, DateTime end)
        {
            Appointment apt = m_Appointments.CreateAppointment(type);
            apt.Start = start;
            apt.End = end;
            return apt;
        }

        /// <summary>
        /// Rendez-vous qui touchent [start, end[ : les rendez-vous simples, et pour chaque série
        /// ses occurrences dans l'intervalle.
        /// </summary>
        public AppointmentBaseCollection GetAppointments(DateTime start, DateTime end)
        {
            AppointmentBaseCollection lst = new AppointmentBaseCollection();
            foreach (Appointment apt in m_Appointments.Items)
            {
                // In DevExpress, ChangedOccurrence and DeletedOccurrence rows replace or remove
                // the matching occurrence of their series. Here each series is expanded from its
                // rule alone, so a deleted occurrence still appears. Exception rows fall to the
                // else branch and are returned as plain appointments whenever their own Start and
                // End touch [start, end[.
                if (apt.Type == AppointmentType.Pattern)
                {
                    TimeSpan duree = apt.Duration < TimeSpan.Zero ? TimeSpan.Zero : apt.Duration;
                    int index = 0;
                    foreach (DateTime debut in apt.RecurrenceInfo.Debuts(end))
                    {
                        if (Touche(debut, debut + duree, start, end)) lst.Add(apt.CreerOccurrence(index, debut));
                        index++;
                    }
                }
                else if (Touche(apt.Start, apt.End, start, end))
                    lst.Add(apt);
            }
            return lst;
        }

        private static bool Touche(DateTime debut, DateTime fin, DateTime start, DateTime end)
        {
            if (fin <= debut) return debut >= start && debut < end;
            return debut < end && fin > start;
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    #endregion

    #region Contrôle

    /// <summary>Contrôle de planning : montre le stockage ; BeginUpdate/EndUpdate suspendent son affichage.</summary>
    public class SchedulerControl : Control, ISupportInitialize
    {
        /// <summary>
        /// Unlike the DevExpress SchedulerControl, which paints appointments in day, week or month
        /// views, this stub paints nothing and only holds Storage. The counter pairs SuspendLayout
        /// with ResumeLayout and invalidates once the outermost EndUpdate is reached. An EndUpdate
        /// with no matching BeginUpdate is ignored.
        /// </summary>
        private int m_intMiseAJour;

        public SchedulerStorage Storage { get; set; }

        public void BeginUpdate() { m_intMiseAJour++; SuspendLayout(); }

        public void EndUpdate()
        {
            if (m_intMiseAJour == 0) return;
            m_intMiseAJour--;
            ResumeLayout();
            if (m_intMiseAJour == 0) Invalidate();
        }

        public void BeginInit() { }
        public void EndInit() { }
    }

    #endregion
}
