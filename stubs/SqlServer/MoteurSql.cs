// Remplaçant de SQL Server (Microsoft SQL Server ne tourne pas ici) : le moteur. Chaque lot T-SQL est coupé en
// instructions, chaque instruction traduite pour SQLite ([dbo].[X], dbo.X, SCOPE_IDENTITY(), @@IDENTITY, GETDATE(),
// TOP n, ISNULL, N'..', IDENTITY(1,1), (max), SET NOCOUNT) puis exécutée par Mono.Data.Sqlite sur le fichier.
// Les colonnes gardent le type T-SQL déclaré à la création de la table : c'est lui qui fixe le type TDS rendu.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlServer
{
    #region "Résultats"

    /// <summary>Genre TDS d'une colonne rendue.</summary>
    public enum GenreTds { Entier, Bit, DateHeure, Monnaie, Decimal, Flottant, Texte, Binaire, Guid }

    public class ColonneResultat
    {
        public string Nom;
        public GenreTds Genre;
        public byte Longueur;        // entiers : 1, 2, 4 ou 8
        public byte Precision = 18;  // décimaux
        public byte Echelle;
        public int LongueurTexte;    // caractères ; 0 : nvarchar(max)
    }

    /// <summary>Ce que rend une instruction : un jeu de lignes, un nombre de lignes touchées, ou une erreur.</summary>
    public class Resultat
    {
        public List<ColonneResultat> Colonnes;
        public List<object[]> Lignes;
        public long NbLignes = -1;
        public ushort CodeCommande;  // 0xC1 SELECT, 0xC3 INSERT, 0xC4 DELETE, 0xC5 UPDATE
        public int NumeroErreur;
        public string MessageErreur;
    }

    #endregion

    /// <summary>GETDATE() : l'heure locale, à la précision du datetime de SQL Server (1/300 s).</summary>
    [SqliteFunction(Name = "GETDATE", Arguments = 0, FuncType = FunctionType.Scalar)]
    public class FonctionGetDate : SqliteFunction
    {
        public override object Invoke(object[] args)
        {
            // GETDATE() gives text in the FormatDate layout here, not a datetime value as in SQL
            // Server. A column built from it becomes datetime only through the pattern test in
            // FixerType.
            return MoteurSql.TexteDate(MoteurSql.ArrondirDateSql(DateTime.Now));
        }
    }

    public class MoteurSql : IDisposable
    {
        private readonly SqliteConnection m_Connexion;
        private bool m_bln_NoCount;

        static MoteurSql()
        {
            SqliteFunction.RegisterFunction(typeof(FonctionGetDate));
        }

        public MoteurSql(string strFichier)
        {
            m_Connexion = new SqliteConnection("Data Source=" + strFichier + ";Version=3;Default Timeout=30");
            m_Connexion.Open();
        }

        public void Dispose()
        {
            m_Connexion.Dispose();
        }

        /// <summary>Remise à zéro de la session (connexion reprise du pool).</summary>
        public void Reinitialiser()
        {
            m_bln_NoCount = false;
        }

        #region "Dates"

        public const string FormatDate = "yyyy-MM-dd HH:mm:ss.fff";

        public static string TexteDate(DateTime dt)
        {
            return dt.ToString(FormatDate, CultureInfo.InvariantCulture);
        }

        /// <summary>Arrondit au 1/300 s comme le type datetime de SQL Server.</summary>
        public static DateTime ArrondirDateSql(DateTime dt)
        {
            long lngTicks300 = (long)Math.Round(dt.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond);
            return dt.Date.AddTicks((long)Math.Round(lngTicks300 * (double)TimeSpan.TicksPerSecond / 300.0));
        }

        #endregion

        #region "Exécution d'un lot"

        /// <summary>Exécute un lot ; les paramètres (sp_executesql) sont nommés avec leur @. Arrêt à la première erreur.</summary>
        public List<Resultat> Executer(string strLot, IDictionary<string, object> parametres)
        {
            var resultats = new List<Resultat>();
            foreach (string strInstruction in Decouper(strLot))
            {
                Resultat res;
                try
                {
                    res = ExecuterInstruction(strInstruction, parametres);
                }
                catch (SqliteException ex)
                {
                    res = Erreur(ex.Message);
                }
                catch (Exception ex)
                {
                    res = new Resultat { NumeroErreur = 50000, MessageErreur = ex.Message };
                }
                if (res == null) continue;
                resultats.Add(res);
                // The batch stops at the first failing statement. SQL Server goes on after most
                // statement-level errors, such as a duplicate key, unless XACT_ABORT is on.
                if (res.MessageErreur != null) break;
            }
            return resultats;
        }

        private Resultat ExecuterInstruction(string strInstruction, IDictionary<string, object> parametres)
        {
            var litteraux = new List<string>();
            string strCode = Traduire(Masquer(strInstruction, litteraux));
            string strPremier = Regex.Match(strCode, @"^\s*(\w+)").Groups[1].Value.ToUpperInvariant();

            if (strPremier == "SET")
            {
                Match m = Regex.Match(strCode, @"^\s*SET\s+NOCOUNT\s+(ON|OFF)\s*$", RegexOptions.IgnoreCase);
                if (m.Success) m_bln_NoCount = m.Groups[1].Value.ToUpperInvariant() == "ON";
                // Only SET NOCOUNT has an effect. Any other session option, such as DATEFORMAT or
                // ANSI_NULLS, is dropped without error, whereas SQL Server applies it. SET
                // @variable goes on to SQLite.
                if (m.Success || !Regex.IsMatch(strCode, @"^\s*SET\s+@")) return null; // options de session : sans effet ici
            }

            using (var commande = m_Connexion.CreateCommand())
            {
                commande.CommandText = Demasquer(strCode, litteraux);
                foreach (Match m in Regex.Matches(strCode, @"@(\w+)"))
                {
                    string strNom = "@" + m.Groups[1].Value;
                    if (commande.Parameters.Contains(strNom)) continue;
                    object valeur;
                    if (parametres == null || !parametres.TryGetValue(strNom, out valeur))
                        return new Resultat { NumeroErreur = 137, MessageErreur = "Must declare the scalar variable \"" + strNom + "\"." };
                    commande.Parameters.Add(new SqliteParameter(strNom, valeur ?? DBNull.Value));
                }

                if (strPremier == "SELECT" || strPremier == "WITH")
                    return Lire(commande);

                int intNb = commande.ExecuteNonQuery();
                ushort code;
                switch (strPremier)
                {
                    case "INSERT": code = 0xC3; break;
                    case "DELETE": code = 0xC4; break;
                    case "UPDATE": code = 0xC5; break;
                    default: return new Resultat(); // CREATE, DROP... : ni lignes ni compte
                }
                return new Resultat { CodeCommande = code, NbLignes = m_bln_NoCount ? -1 : intNb };
            }
        }

        /// <summary>Lit un jeu de lignes ; le type de chaque colonne vient du type déclaré de la table.</summary>
        private Resultat Lire(SqliteCommand commande)
        {
            var res = new Resultat { CodeCommande = 0xC1, Colonnes = new List<ColonneResultat>(), Lignes = new List<object[]>() };
            var declares = new List<string>();
            using (SqliteDataReader lecteur = commande.ExecuteReader())
            {
                for (int i = 0; i < lecteur.FieldCount; i++)
                {
                    res.Colonnes.Add(new ColonneResultat { Nom = lecteur.GetName(i) });
                    declares.Add(lecteur.GetDataTypeName(i));
                }
                while (lecteur.Read())
                {
                    var ligne = new object[lecteur.FieldCount];
                    for (int i = 0; i < ligne.Length; i++)
                        ligne[i] = lecteur.IsDBNull(i) ? null : lecteur.GetValue(i);
                    res.Lignes.Add(ligne);
                }
            }
            for (int i = 0; i < res.Colonnes.Count; i++)
                FixerType(res.Colonnes[i], declares[i], res.Lignes, i);
            res.NbLignes = m_bln_NoCount ? -1 : res.Lignes.Count;
            return res;
        }

        /// <summary>Type TDS d'après le type T-SQL déclaré ; pour une expression, d'après les valeurs.</summary>
        private static void FixerType(ColonneResultat col, string strDeclare, List<object[]> lignes, int i)
        {
            string t = (strDeclare ?? "").Replace("[", "").Replace("]", "").Trim().ToLowerInvariant();
            Match m = Regex.Match(t, @"^(\w+)\s*(?:\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\))?");
            string strNom = m.Groups[1].Value;
            int intTaille = m.Groups[2].Success ? int.Parse(m.Groups[2].Value) : 0;

            if (strNom == "")
            {
                // Expression : d'après la première valeur non nulle
                object v = null;
                foreach (object[] l in lignes) if (l[i] != null) { v = l[i]; break; }
                if (v == null || v is long || v is int) strNom = "int";
                else if (v is double) strNom = "float";
                else if (v is decimal) strNom = "decimal";
                else if (v is byte[]) strNom = "varbinary";
                else if (v is DateTime) strNom = "datetime";
                else if (v is bool) strNom = "bit";
                else if (Regex.IsMatch(Convert.ToString(v), @"^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")) strNom = "datetime"; // GETDATE()
                else strNom = "nvarchar";
                if (strNom == "int")
                    foreach (object[] l in lignes)
                        if (l[i] != null && (Convert.ToInt64(l[i]) > int.MaxValue || Convert.ToInt64(l[i]) < int.MinValue)) strNom = "bigint";
            }

            switch (strNom)
            {
                case "int": case "integer": col.Genre = GenreTds.Entier; col.Longueur = 4; break;
                case "bigint": col.Genre = GenreTds.Entier; col.Longueur = 8; break;
                case "smallint": col.Genre = GenreTds.Entier; col.Longueur = 2; break;
                case "tinyint": col.Genre = GenreTds.Entier; col.Longueur = 1; break;
                case "bit": col.Genre = GenreTds.Bit; break;
                case "datetime": case "smalldatetime": case "date": case "datetime2": col.Genre = GenreTds.DateHeure; break;
                case "money": case "smallmoney": col.Genre = GenreTds.Monnaie; break;
                case "decimal": case "numeric":
                    col.Genre = GenreTds.Decimal;
                    col.Precision = (byte)(m.Groups[2].Success ? Math.Min(38, intTaille) : 18);
                    col.Echelle = (byte)(m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : 0);
                    if (strDeclare == null || strDeclare == "") { col.Precision = 38; col.Echelle = 10; }
                    break;
                case "float": case "real": case "double": col.Genre = GenreTds.Flottant; break;
                case "uniqueidentifier": col.Genre = GenreTds.Guid; break;
                case "image": case "varbinary": case "binary": case "blob": col.Genre = GenreTds.Binaire; break;
                case "varchar": case "nvarchar": case "char": case "nchar":
                    col.Genre = GenreTds.Texte;
                    col.LongueurTexte = intTaille > 0 && intTaille <= 4000 ? intTaille : 0;
                    if (intTaille == 0 && strNom != "char" && strNom != "nchar")
                    {
                        // nvarchar d'une expression : la plus longue valeur
                        int intMax = 1;
                        foreach (object[] l in lignes) if (l[i] != null) intMax = Math.Max(intMax, Convert.ToString(l[i], CultureInfo.InvariantCulture).Length);
                        col.LongueurTexte = intMax <= 4000 ? 4000 : 0;
                    }
                    break;
                default: col.Genre = GenreTds.Texte; col.LongueurTexte = 0; break; // text, ntext, (max)...
            }
        }

        private static Resultat Erreur(string strMessageSqlite)
        {
            string[] lignes = strMessageSqlite.Split('\n');
            string s = lignes[lignes.Length - 1].Trim();
            Match m;
            if ((m = Regex.Match(s, @"^no such table: (?:\w+\.)?(\S+)")).Success)
                return new Resultat { NumeroErreur = 208, MessageErreur = "Invalid object name '" + m.Groups[1].Value + "'." };
            if ((m = Regex.Match(s, @"^no such column: (\S+)")).Success)
                return new Resultat { NumeroErreur = 207, MessageErreur = "Invalid column name '" + m.Groups[1].Value + "'." };
            if ((m = Regex.Match(s, @"^NOT NULL constraint failed: (\w+)\.(\w+)")).Success)
                return new Resultat { NumeroErreur = 515, MessageErreur = "Cannot insert the value NULL into column '" + m.Groups[2].Value + "', table '" + m.Groups[1].Value + "'; column does not allow nulls." };
            if ((m = Regex.Match(s, @"^UNIQUE constraint failed: (\w+)")).Success)
                return new Resultat { NumeroErreur = 2627, MessageErreur = "Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object '" + m.Groups[1].Value + "'." };
            if ((m = Regex.Match(s, @"^table \[?(\w+)\]? already exists")).Success)
                return new Resultat { NumeroErreur = 2714, MessageErreur = "There is already an object named '" + m.Groups[1].Value + "' in the database." };
            if ((m = Regex.Match(s, "^near \"([^\"]*)\": syntax error")).Success)
                return new Resultat { NumeroErreur = 102, MessageErreur = "Incorrect syntax near '" + m.Groups[1].Value + "'." };
            // Any other SQLite message keeps its own text under number 50000 rather than a SQL
            // Server error number.
            return new Resultat { NumeroErreur = 50000, MessageErreur = s };
        }

        #endregion

        #region "Découpage et traduction T-SQL vers SQLite"

        /// <summary>Coupe un lot aux ';' hors des chaînes, des [noms] et des commentaires.</summary>
        public static List<string> Decouper(string strLot)
        {
            var instructions = new List<string>();
            var sb = new StringBuilder();
            int i = 0;
            while (i < strLot.Length)
            {
                char c = strLot[i];
                if (c == '\'' || c == '[' || c == '"')
                {
                    char fin = c == '[' ? ']' : c;
                    int j = i + 1;
                    while (j < strLot.Length)
                    {
                        if (strLot[j] == fin)
                        {
                            if (j + 1 < strLot.Length && strLot[j + 1] == fin && c != '[') { j += 2; continue; }
                            break;
                        }
                        j++;
                    }
                    j = Math.Min(j, strLot.Length - 1);
                    sb.Append(strLot, i, j - i + 1);
                    i = j + 1;
                }
                else if (c == '-' && i + 1 < strLot.Length && strLot[i + 1] == '-')
                {
                    while (i < strLot.Length && strLot[i] != '\n') i++;
                    sb.Append(' ');
                }
                else if (c == '/' && i + 1 < strLot.Length && strLot[i + 1] == '*')
                {
                    int j = strLot.IndexOf("*/", i + 2, StringComparison.Ordinal);
                    i = j < 0 ? strLot.Length : j + 2;
                    sb.Append(' ');
                }
                else if (c == ';')
                {
                    // Statements are split only at ';'. SQL Server needs no separator, so two
                    // statements written without one reach SQLite as a single command text.
                    instructions.Add(sb.ToString());
                    sb.Clear();
                    i++;
                }
                else
                {
                    sb.Append(c);
                    i++;
                }
            }
            instructions.Add(sb.ToString());
            return instructions.FindAll(s => s.Trim().Length > 0);
        }

        /// <summary>Remplace chaque chaîne littérale ('..' ou N'..') par un repère, pour traduire le code seul.</summary>
        private static string Masquer(string s, List<string> litteraux)
        {
            var sb = new StringBuilder();
            int i = 0;
            while (i < s.Length)
            {
                if (s[i] != '\'') { sb.Append(s[i]); i++; continue; }
                int j = i + 1;
                while (j < s.Length && !(s[j] == '\'' && (j + 1 >= s.Length || s[j + 1] != '\''))) j += s[j] == '\'' ? 2 : 1;
                // N'..' : le préfixe N tombe (SQLite garde tout en Unicode)
                if (sb.Length > 0 && (sb[sb.Length - 1] == 'N' || sb[sb.Length - 1] == 'n')
                    && (sb.Length == 1 || !(char.IsLetterOrDigit(sb[sb.Length - 2]) || sb[sb.Length - 2] == '_' || sb[sb.Length - 2] == '@')))
                    sb.Length--;
                string strLitteral = s.Substring(i, Math.Min(j, s.Length - 1) - i + 1);
                // Une date écrite en clair ('2026-01-05', '2026-01-05T10:00:00'…) prend la forme des dates passées
                // en paramètre, sans quoi les comparaisons (contrôle de concurrence des adaptateurs) ne la retrouvent pas.
                DateTime dt;
                if (Regex.IsMatch(strLitteral, @"^'\d{4}-\d\d-\d\d([ T]\d\d:\d\d(:\d\d(\.\d+)?)?)?'$")
                    && DateTime.TryParse(strLitteral.Trim('\''), CultureInfo.InvariantCulture, DateTimeStyles.None, out dt))
                    strLitteral = "'" + TexteDate(dt) + "'";
                litteraux.Add(strLitteral);
                sb.Append('\u0001').Append(litteraux.Count - 1).Append('\u0001');
                i = j + 1;
            }
            return sb.ToString();
        }

        private static string Demasquer(string s, List<string> litteraux)
        {
            return Regex.Replace(s, "\u0001(\\d+)\u0001", m => litteraux[int.Parse(m.Groups[1].Value)]);
        }

        private const RegexOptions Options = RegexOptions.IgnoreCase | RegexOptions.CultureInvariant;

        /// <summary>Traduit les formes T-SQL d'une instruction (chaînes déjà masquées).</summary>
        public static string Traduire(string s)
        {
            s = Regex.Replace(s, @"(\[dbo\]|\bdbo)\s*\.\s*", "", Options);
            // SCOPE_IDENTITY() and @@IDENTITY both become last_insert_rowid(), so the trigger
            // scope that tells them apart in SQL Server is lost.
            s = Regex.Replace(s, @"\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY\b", "last_insert_rowid()", Options);
            s = Regex.Replace(s, @"\bISNULL\s*\(", "IFNULL(", Options);

            // SELECT TOP n ... -> SELECT ... LIMIT n
            Match top = Regex.Match(s, @"^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?\s", Options);
            // Only a TOP at the head of the statement's first SELECT becomes LIMIT. A TOP in a
            // subquery, or in UPDATE or DELETE, is passed on untranslated.
            if (top.Success)
                s = top.Groups[1].Value + s.Substring(top.Length) + " LIMIT " + top.Groups[2].Value;

            if (Regex.IsMatch(s, @"^\s*CREATE\s+TABLE\b", Options))
            {
                // The seed and increment of IDENTITY(seed, increment) are dropped, and SQLite
                // numbers from the highest rowid used plus one. So IDENTITY(100,5) still gives 1,
                // 2, 3 and so on.
                s = Regex.Replace(s, @"\[?\b(?:big)?int\b\]?\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(\s+NOT\s+NULL)?(\s+PRIMARY\s+KEY)?",
                    "INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL", Options);
                s = Regex.Replace(s, @"\(\s*max\s*\)", "(2147483647)", Options);
                s = Regex.Replace(s, @"\b(?:NON)?CLUSTERED\b", "", Options);
                // Comparaisons de texte insensibles à la casse, comme la collation par défaut de SQL Server
                s = Regex.Replace(s, @"\b(?:n?varchar|n?char|n?text)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", Options);
            }
            return s;
        }

        #endregion
    }
}
