// Remplaçant du serveur Google Calendar : lecture des règles de récurrence (RFC 5545 : lignes
// RRULE et EXDATE d'un événement) comme le serveur les refuse ou les déroule en occurrences.
// Déroulées : FREQ DAILY / WEEKLY (BYDAY) / MONTHLY (BYDAY avec rang, BYMONTHDAY) / YEARLY /
// HOURLY / MINUTELY / SECONDLY, INTERVAL, COUNT, UNTIL ; les autres parties sont admises et ignorées.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;

namespace Google.Stockage
{
    internal class Recurrence
    {
        #region "Déclarations"
        private static readonly string[] m_tbl_Frequences = { "SECONDLY", "MINUTELY", "HOURLY", "DAILY", "WEEKLY", "MONTHLY", "YEARLY" };
        private static readonly string[] m_tbl_Parties = { "FREQ", "UNTIL", "COUNT", "INTERVAL", "BYSECOND", "BYMINUTE", "BYHOUR", "BYDAY", "BYMONTHDAY", "BYYEARDAY", "BYWEEKNO", "BYMONTH", "BYSETPOS", "WKST" };
        private static readonly string[] m_tbl_Jours = { "SU", "MO", "TU", "WE", "TH", "FR", "SA" };
        private static readonly Regex m_RegexJour = new Regex(@"^([+-]?\d{1,2})?(SU|MO|TU|WE|TH|FR|SA)$");
        private const int m_int_MaxIterations = 20000;

        private string m_str_Frequence;
        private int m_int_Intervalle = 1;
        private int? m_int_Nombre;
        private DateTime? m_Jusqua;
        private bool m_bln_JusquaJour;
        private readonly List<KeyValuePair<int, DayOfWeek>> m_lst_Jours = new List<KeyValuePair<int, DayOfWeek>>();
        private readonly List<int> m_lst_JoursDuMois = new List<int>();
        private readonly List<DateTime> m_lst_Exclusions = new List<DateTime>();
        #endregion

        #region "Lecture"
        /// <summary> Lit les lignes d'un événement ; FormatException pour une règle invalide. </summary>
        public static Recurrence Lire(IEnumerable<string> lignes)
        {
            Recurrence r = null;
            List<DateTime> exclusions = new List<DateTime>();
            foreach (string strLigne in lignes)
            {
                int pos = (strLigne ?? "").IndexOf(':');
                if (pos < 0) throw new FormatException(strLigne);
                string strNom = strLigne.Substring(0, pos).Split(';')[0].Trim().ToUpperInvariant();
                string strValeur = strLigne.Substring(pos + 1).Trim();
                // RDATE and EXRULE lines are accepted but add or remove no occurrence in this
                // stub, whereas RFC 5545 makes RDATE add dates and EXRULE take them away; any
                // other line name throws FormatException.
                if (strNom == "RRULE")
                {
                    if (r != null) throw new FormatException("Plus d'une règle RRULE");
                    r = LireRegle(strValeur);
                }
                else if (strNom == "EXDATE")
                {
                    bool blnJour;
                    foreach (string strDate in strValeur.Split(','))
                        exclusions.Add(LireDate(strDate, out blnJour));
                }
                else if (strNom != "RDATE" && strNom != "EXRULE")
                    throw new FormatException(strLigne);
            }
            if (r == null) throw new FormatException("Pas de règle RRULE");
            r.m_lst_Exclusions.AddRange(exclusions);
            return r;
        }

        private static Recurrence LireRegle(string strRegle)
        {
            Recurrence r = new Recurrence();
            foreach (string strPartie in strRegle.Split(';'))
            {
                string[] kv = strPartie.Split('=');
                if (kv.Length != 2 || !m_tbl_Parties.Contains(kv[0].ToUpperInvariant())) throw new FormatException(strPartie);
                string strCle = kv[0].ToUpperInvariant();
                string strVal = kv[1].ToUpperInvariant();
                switch (strCle)
                {
                    case "FREQ":
                        if (!m_tbl_Frequences.Contains(strVal)) throw new FormatException(strPartie);
                        r.m_str_Frequence = strVal;
                        break;
                    case "COUNT":
                        r.m_int_Nombre = EntierPositif(strVal);
                        break;
                    case "INTERVAL":
                        r.m_int_Intervalle = EntierPositif(strVal);
                        break;
                    case "UNTIL":
                        r.m_Jusqua = LireDate(strVal, out r.m_bln_JusquaJour);
                        break;
                    // Ranked days such as 2MO or -1FR are accepted with any FREQ, although RFC
                    // 5545 allows a rank only with MONTHLY or YEARLY; here only MONTHLY reads the
                    // rank, WEEKLY keeps just the weekday, and DAILY, YEARLY and shorter
                    // frequencies ignore BYDAY instead of filtering by it.
                    case "BYDAY":
                        foreach (string strJour in strVal.Split(','))
                        {
                            Match m = m_RegexJour.Match(strJour);
                            if (!m.Success) throw new FormatException(strPartie);
                            int rang = m.Groups[1].Success ? int.Parse(m.Groups[1].Value, CultureInfo.InvariantCulture) : 0;
                            r.m_lst_Jours.Add(new KeyValuePair<int, DayOfWeek>(rang, (DayOfWeek)Array.IndexOf(m_tbl_Jours, m.Groups[2].Value)));
                        }
                        break;
                    // BYMONTHDAY is accepted with every FREQ, including WEEKLY, where RFC 5545
                    // forbids it, but only MONTHLY rules use it.
                    case "BYMONTHDAY":
                        foreach (string strJour in strVal.Split(','))
                        {
                            int jour;
                            if (!int.TryParse(strJour, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, out jour) || jour == 0 || Math.Abs(jour) > 31)
                                throw new FormatException(strPartie);
                            r.m_lst_JoursDuMois.Add(jour);
                        }
                        break;
                }
            }
            if (r.m_str_Frequence == null) throw new FormatException("FREQ manquant");
            if (r.m_int_Nombre.HasValue && r.m_Jusqua.HasValue) throw new FormatException("COUNT et UNTIL ensemble");
            return r;
        }

        private static int EntierPositif(string strVal)
        {
            int valeur;
            if (!int.TryParse(strVal, NumberStyles.None, CultureInfo.InvariantCulture, out valeur) || valeur < 1)
                throw new FormatException(strVal);
            return valeur;
        }

        /// <summary> Date "yyyyMMdd" ou date-heure "yyyyMMddTHHmmss[Z]" (Z : UTC, rendue en heure locale). </summary>
        private static DateTime LireDate(string strDate, out bool blnJour)
        {
            DateTime d;
            strDate = strDate.Trim();
            blnJour = strDate.Length == 8;
            if (blnJour && DateTime.TryParseExact(strDate, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                return d;
            if (strDate.EndsWith("Z") && DateTime.TryParseExact(strDate, "yyyyMMdd'T'HHmmss'Z'", CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal | DateTimeStyles.AdjustToUniversal, out d))
                return d.ToLocalTime();
            if (DateTime.TryParseExact(strDate, "yyyyMMdd'T'HHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                return d;
            throw new FormatException(strDate);
        }
        #endregion

        #region "Occurrences"
        /// <summary> Débuts des occurrences à partir de debut, dans l'ordre, jusqu'à limite comprise. </summary>
        public IEnumerable<DateTime> Occurrences(DateTime debut, DateTime limite)
        {
            int nombre = 0;
            int k = 0;
            foreach (DateTime candidat in Candidats(debut))
            {
                if (++k > m_int_MaxIterations || candidat > limite) yield break;
                if (candidat < debut) continue;
                if (m_Jusqua.HasValue && (m_bln_JusquaJour ? candidat.Date > m_Jusqua.Value : candidat > m_Jusqua.Value)) yield break;
                if (m_int_Nombre.HasValue && nombre >= m_int_Nombre.Value) yield break;
                nombre++;
                if (m_lst_Exclusions.Any(x => x == candidat || (x.TimeOfDay == TimeSpan.Zero && x == candidat.Date))) continue;
                yield return candidat;
            }
        }

        private IEnumerable<DateTime> Candidats(DateTime debut)
        {
            for (int n = 0; n < m_int_MaxIterations; n++)
            {
                long pas = (long)n * m_int_Intervalle;
                switch (m_str_Frequence)
                {
                    case "SECONDLY": yield return debut.AddSeconds(pas); break;
                    case "MINUTELY": yield return debut.AddMinutes(pas); break;
                    case "HOURLY": yield return debut.AddHours(pas); break;
                    case "DAILY": yield return debut.AddDays(pas); break;
                    case "WEEKLY":
                        if (m_lst_Jours.Count == 0)
                        {
                            yield return debut.AddDays(7 * pas);
                        }
                        else
                        {
                            // Weeks are counted from Monday whatever WKST says, whereas RFC 5545
                            // uses WKST as the week start when INTERVAL is above 1 and BYDAY is
                            // given.
                            DateTime lundi = debut.Date.AddDays(-(((int)debut.DayOfWeek + 6) % 7)).AddDays(7 * pas);
                            foreach (int decalage in m_lst_Jours.Select(j => ((int)j.Value + 6) % 7).Distinct().OrderBy(x => x))
                                yield return lundi.AddDays(decalage) + debut.TimeOfDay;
                        }
                        break;
                    case "MONTHLY":
                        DateTime mois = new DateTime(debut.Year, debut.Month, 1).AddMonths((int)pas);
                        foreach (DateTime jour in JoursDuMois(mois, debut))
                            yield return jour + debut.TimeOfDay;
                        break;
                    default:
                        // YEARLY repeats only the start's month and day; BYDAY and BYMONTHDAY,
                        // which RFC 5545 applies to yearly rules, have no effect here.
                        int annee = debut.Year + (int)pas;
                        if (debut.Month != 2 || debut.Day != 29 || DateTime.IsLeapYear(annee))
                            yield return new DateTime(annee, debut.Month, debut.Day) + debut.TimeOfDay;
                        break;
                }
            }
        }

        private IEnumerable<DateTime> JoursDuMois(DateTime mois, DateTime debut)
        {
            int nbJours = DateTime.DaysInMonth(mois.Year, mois.Month);
            List<DateTime> jours = new List<DateTime>();
            foreach (KeyValuePair<int, DayOfWeek> j in m_lst_Jours)
            {
                List<DateTime> memeJour = Enumerable.Range(0, nbJours).Select(i => mois.AddDays(i)).Where(d => d.DayOfWeek == j.Value).ToList();
                if (j.Key == 0) jours.AddRange(memeJour);
                else if (Math.Abs(j.Key) <= memeJour.Count) jours.Add(j.Key > 0 ? memeJour[j.Key - 1] : memeJour[memeJour.Count + j.Key]);
            }
            foreach (int j in m_lst_JoursDuMois)
                if (Math.Abs(j) <= nbJours) jours.Add(mois.AddDays(j > 0 ? j - 1 : nbJours + j));
            if (m_lst_Jours.Count == 0 && m_lst_JoursDuMois.Count == 0 && debut.Day <= nbJours)
                jours.Add(mois.AddDays(debut.Day - 1));
            return jours.Distinct().OrderBy(d => d);
        }
        #endregion
    }
}
