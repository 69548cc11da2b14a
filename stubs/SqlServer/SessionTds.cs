// Remplaçant de SQL Server (Microsoft SQL Server ne tourne pas ici) : une connexion cliente en protocole TDS 7.4,
// celui que parle System.Data.SqlClient de Mono. PRELOGIN sans chiffrement, LOGIN7 (tout compte est accepté),
// lots SQL, RPC sp_executesql avec paramètres typés, jeux de lignes, nombres de lignes et erreurs (SqlException).
using System;
using System.Collections.Generic;
using System.Data.SqlTypes;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace SqlServer
{
    public class SessionTds
    {
        #region "Constantes du protocole"

        private const byte PaquetLot = 0x01, PaquetRpc = 0x03, PaquetReponse = 0x04, PaquetAttention = 0x06,
                           PaquetLogin7 = 0x10, PaquetPrelogin = 0x12;
        private const ushort DoneFinal = 0x00, DoneSuite = 0x01, DoneErreur = 0x02, DoneCompte = 0x10, DoneAttention = 0x20;
        private const ushort ProcSpExecuteSql = 10;

        // Collation SQL_Latin1_General_CP1_CI_AS (page de code 1252)
        private static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
        private static readonly Encoding Encodage1252 = Encoding.GetEncoding(1252);

        #endregion

        private readonly TcpClient m_Client;
        private readonly NetworkStream m_Flux;
        private readonly string m_str_Fichier;
        private MoteurSql m_Moteur;
        private int m_int_TaillePaquet = 4096;
        private byte m_byt_NumeroPaquet;

        public SessionTds(TcpClient client, string strFichier)
        {
            m_Client = client;
            m_Flux = client.GetStream();
            m_str_Fichier = strFichier;
        }

        /// <summary>Boucle de la connexion : un message client, une réponse.</summary>
        public void Traiter()
        {
            try
            {
                byte type, statut;
                byte[] message;
                while ((message = LireMessage(out type, out statut)) != null)
                {
                    // Status bits 0x08 and 0x10 ask for a connection reset. SQL Server then
                    // restores the whole session state, while here only NOCOUNT is cleared.
                    if ((statut & 0x18) != 0 && m_Moteur != null) m_Moteur.Reinitialiser(); // connexion reprise du pool
                    switch (type)
                    {
                        // The PRELOGIN answer refuses encryption, so a client that requires
                        // encryption cannot connect. SQL Server would negotiate TLS.
                        case PaquetPrelogin: Envoyer(Prelogin()); break;
                        // Any login name and password are accepted, and every requested database
                        // opens the same SQLite file. The database name is only echoed back in the
                        // ENVCHANGE.
                        case PaquetLogin7: Envoyer(Login(message)); break;
                        case PaquetLot: Envoyer(Lot(message)); break;
                        case PaquetRpc: Envoyer(Rpc(message)); break;
                        // Messages are handled one at a time, so by the time an ATTENTION arrives
                        // the previous batch has already finished. The ATTENTION is acknowledged
                        // without cancelling anything.
                        case PaquetAttention:
                            var t = new Tampon();
                            t.Done(0xFD, DoneAttention, 0, 0);
                            Envoyer(t.ToArray());
                            break;
                        // Other message types get error 40000 here. One example is the transaction
                        // manager request sent by SqlConnection.BeginTransaction, which SQL Server
                        // would use to start, commit or roll back a transaction.
                        default:
                            var e = new Tampon();
                            e.Erreur(40000, "Requête TDS non prise en charge (type " + type + ").");
                            e.Done(0xFD, DoneErreur, 0, 0);
                            Envoyer(e.ToArray());
                            break;
                    }
                }
            }
            catch (IOException) { }
            catch (ObjectDisposedException) { }
            finally
            {
                if (m_Moteur != null) m_Moteur.Dispose();
                m_Client.Close();
            }
        }

        #region "Paquets"

        private byte[] LireMessage(out byte type, out byte statut)
        {
            type = 0; statut = 0;
            var corps = new MemoryStream();
            while (true)
            {
                byte[] entete = LireExactement(8);
                if (entete == null) return null;
                type = entete[0];
                statut = entete[1];
                int intLongueur = (entete[2] << 8) | entete[3];
                byte[] donnees = LireExactement(intLongueur - 8);
                if (donnees == null) return null;
                corps.Write(donnees, 0, donnees.Length);
                if ((statut & 0x01) != 0) return corps.ToArray();
            }
        }

        private byte[] LireExactement(int n)
        {
            var b = new byte[n];
            int lu = 0;
            while (lu < n)
            {
                int r = m_Flux.Read(b, lu, n - lu);
                if (r <= 0) return null;
                lu += r;
            }
            return b;
        }

        private void Envoyer(byte[] corps)
        {
            int intMax = m_int_TaillePaquet - 8;
            int pos = 0;
            do
            {
                int n = Math.Min(intMax, corps.Length - pos);
                bool blnDernier = pos + n >= corps.Length;
                var paquet = new byte[n + 8];
                paquet[0] = PaquetReponse;
                paquet[1] = (byte)(blnDernier ? 0x01 : 0x00);
                paquet[2] = (byte)((n + 8) >> 8);
                paquet[3] = (byte)(n + 8);
                paquet[4] = 0; paquet[5] = 0x33;
                paquet[6] = ++m_byt_NumeroPaquet;
                Buffer.BlockCopy(corps, pos, paquet, 8, n);
                m_Flux.Write(paquet, 0, paquet.Length);
                pos += n;
            } while (pos < corps.Length);
            m_Flux.Flush();
        }

        #endregion

        #region "Ouverture de session"

        /// <summary>Réponse PRELOGIN : version 11.0, chiffrement non pris en charge, pas de MARS.</summary>
        private static byte[] Prelogin()
        {
            var t = new Tampon();
            // options : jeton, position (gros-boutiste), longueur
            byte[][] options = { new byte[] { 0x0B, 0x00, 0x0C, 0x38, 0x00, 0x00 }, new byte[] { 0x02 }, new byte[] { 0x00 }, new byte[0], new byte[] { 0x00 } };
            int pos = options.Length * 5 + 1;
            for (int i = 0; i < options.Length; i++)
            {
                t.Octet((byte)i);
                t.Octet((byte)(pos >> 8)); t.Octet((byte)pos);
                t.Octet((byte)(options[i].Length >> 8)); t.Octet((byte)options[i].Length);
                pos += options[i].Length;
            }
            t.Octet(0xFF);
            foreach (byte[] o in options) t.Octets(o);
            return t.ToArray();
        }

        /// <summary>LOGIN7 : ouvre la base SQLite, rend LOGINACK et les changements d'environnement.</summary>
        private byte[] Login(byte[] m)
        {
            int intTaille = BitConverter.ToInt32(m, 8);
            if (intTaille >= 512 && intTaille <= 32767) m_int_TaillePaquet = intTaille;
            int ib = BitConverter.ToUInt16(m, 68), cch = BitConverter.ToUInt16(m, 70);
            string strBase = cch > 0 ? Encoding.Unicode.GetString(m, ib, cch * 2) : "master";

            var t = new Tampon();
            try
            {
                m_Moteur = new MoteurSql(m_str_Fichier);
            }
            catch (Exception ex)
            {
                t.Erreur(4060, "Cannot open database \"" + strBase + "\" requested by the login. " + ex.Message);
                t.Done(0xFD, DoneErreur, 0, 0);
                return t.ToArray();
            }
            t.EnvChange(1, strBase, "master");
            t.EnvChangeOctets(7, Collation);
            t.EnvChange(2, "us_english", "");

            var ack = new Tampon();
            ack.Octet(0x01);
            ack.Octets(new byte[] { 0x74, 0x00, 0x00, 0x04 }); // TDS 7.4
            ack.BVarChar("Microsoft SQL Server");
            ack.Octets(new byte[] { 0x0B, 0x00, 0x0C, 0x38 });
            t.Octet(0xAD);
            t.UShort((ushort)ack.Longueur);
            t.Octets(ack.ToArray());

            t.EnvChange(4, m_int_TaillePaquet.ToString(), "4096");
            t.Done(0xFD, DoneFinal, 0, 0);
            return t.ToArray();
        }

        #endregion

        #region "Lots SQL et RPC"

        private byte[] Lot(byte[] m)
        {
            int intEntetes = BitConverter.ToInt32(m, 0); // ALL_HEADERS
            string strTexte = Encoding.Unicode.GetString(m, intEntetes, m.Length - intEntetes);
            var t = new Tampon();
            EcrireResultats(t, m_Moteur.Executer(strTexte, null), false);
            return t.ToArray();
        }

        private byte[] Rpc(byte[] m)
        {
            var l = new Lecteur(m);
            l.Pos = BitConverter.ToInt32(m, 0); // ALL_HEADERS
            var t = new Tampon();
            ushort lgNom = l.UShort();
            string strProc = lgNom == 0xFFFF ? "#" + l.UShort() : l.Unicode(lgNom);
            l.UShort(); // options
            var valeurs = new List<KeyValuePair<string, object>>();
            while (l.Pos < m.Length && m[l.Pos] != 0x80 && m[l.Pos] != 0xFF)
            {
                string strNom = l.Unicode(l.Octet());
                // OUTPUT parameters are read as inputs and no RETURNVALUE token is sent. The
                // client therefore never gets their values back, as it would from SQL Server.
                l.Octet(); // statut (sortie : non géré)
                valeurs.Add(new KeyValuePair<string, object>(strNom, l.ValeurTypee()));
            }

            if (strProc != "#" + ProcSpExecuteSql && !strProc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
            {
                // Only sp_executesql is served. Any other procedure, including system ones such as
                // sp_prepexec, gets 2812, whereas SQL Server would run it.
                t.Erreur(2812, "Could not find stored procedure '" + strProc + "'.");
                t.Done(0xFE, DoneErreur, 0, 0);
                return t.ToArray();
            }
            // sp_executesql : @stmt, @params (déclarations), puis les valeurs nommées
            var parametres = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            // Index 0 is taken as @stmt and the @params declarations at index 1 are skipped. Each
            // value is bound with the type read from its TDS TYPE_INFO, not the declared type.
            for (int i = 2; i < valeurs.Count; i++)
                parametres[valeurs[i].Key] = valeurs[i].Value;
            EcrireResultats(t, m_Moteur.Executer(Convert.ToString(valeurs[0].Value), parametres), true);
            return t.ToArray();
        }

        /// <summary>Jeux de lignes, DONE (lot) ou DONEINPROC puis RETURNSTATUS et DONEPROC (RPC), erreurs.</summary>
        private static void EcrireResultats(Tampon t, List<Resultat> resultats, bool blnRpc)
        {
            byte jetonDone = blnRpc ? (byte)0xFF : (byte)0xFD;
            bool blnErreur = false;
            for (int r = 0; r < resultats.Count; r++)
            {
                Resultat res = resultats[r];
                if (res.MessageErreur != null)
                {
                    t.Erreur(res.NumeroErreur, res.MessageErreur);
                    blnErreur = true;
                    break;
                }
                if (res.Colonnes != null)
                {
                    t.MetaDonnees(res.Colonnes);
                    foreach (object[] ligne in res.Lignes) t.Ligne(res.Colonnes, ligne);
                }
                bool blnDernier = !blnRpc && r == resultats.Count - 1;
                ushort statut = (ushort)((blnDernier ? DoneFinal : DoneSuite) | (res.NbLignes >= 0 ? DoneCompte : 0));
                t.Done(jetonDone, statut, res.CodeCommande, res.NbLignes >= 0 ? res.NbLignes : 0);
            }
            if (blnRpc)
            {
                t.Octet(0x79); t.Int(blnErreur ? -6 : 0); // RETURNSTATUS
                t.Done(0xFE, blnErreur ? DoneErreur : DoneFinal, 0, 0);
            }
            else if (blnErreur || resultats.Count == 0)
                t.Done(0xFD, blnErreur ? DoneErreur : DoneFinal, 0, 0);
        }

        #endregion

        #region "Écriture des jetons"

        private class Tampon
        {
            private readonly MemoryStream m_Flux = new MemoryStream();

            public int Longueur { get { return (int)m_Flux.Length; } }
            public byte[] ToArray() { return m_Flux.ToArray(); }
            public void Octet(byte b) { m_Flux.WriteByte(b); }
            public void Octets(byte[] b) { m_Flux.Write(b, 0, b.Length); }
            public void UShort(ushort v) { Octets(BitConverter.GetBytes(v)); }
            public void Int(int v) { Octets(BitConverter.GetBytes(v)); }
            public void Long(long v) { Octets(BitConverter.GetBytes(v)); }
            public void BVarChar(string s) { Octet((byte)s.Length); Octets(Encoding.Unicode.GetBytes(s)); }
            public void UsVarChar(string s) { UShort((ushort)s.Length); Octets(Encoding.Unicode.GetBytes(s)); }

            public void Done(byte jeton, ushort statut, ushort commande, long nb)
            {
                Octet(jeton); UShort(statut); UShort(commande); Long(nb);
            }

            public void EnvChange(byte type, string nouveau, string ancien)
            {
                var c = new Tampon();
                c.Octet(type); c.BVarChar(nouveau); c.BVarChar(ancien);
                Octet(0xE3); UShort((ushort)c.Longueur); Octets(c.ToArray());
            }

            public void EnvChangeOctets(byte type, byte[] nouveau)
            {
                Octet(0xE3); UShort((ushort)(nouveau.Length + 3));
                Octet(type); Octet((byte)nouveau.Length); Octets(nouveau); Octet(0);
            }

            public void Erreur(int numero, string message)
            {
                var c = new Tampon();
                c.Int(numero); c.Octet(1); c.Octet(16); // état, gravité 16
                c.UsVarChar(message); c.BVarChar("SqlServer"); c.BVarChar(""); c.Int(1);
                Octet(0xAA); UShort((ushort)c.Longueur); Octets(c.ToArray());
            }

            public void MetaDonnees(List<ColonneResultat> colonnes)
            {
                Octet(0x81); UShort((ushort)colonnes.Count);
                foreach (ColonneResultat col in colonnes)
                {
                    Int(0);        // type utilisateur
                    // Every column is marked nullable, even a NOT NULL or key column, so a schema
                    // read from these metadata differs from SQL Server's.
                    UShort(0x09);  // nullable, modifiable
                    switch (col.Genre)
                    {
                        case GenreTds.Entier: Octet(0x26); Octet(col.Longueur); break;
                        case GenreTds.Bit: Octet(0x68); Octet(1); break;
                        // date, smalldatetime and datetime2 columns are all sent as datetime here,
                        // with its 1/300 s precision. SQL Server keeps each of these types.
                        case GenreTds.DateHeure: Octet(0x6F); Octet(8); break;
                        case GenreTds.Monnaie: Octet(0x6E); Octet(8); break;
                        case GenreTds.Decimal: Octet(0x6A); Octet(LongueurDecimal(col.Precision)); Octet(col.Precision); Octet(col.Echelle); break;
                        case GenreTds.Flottant: Octet(0x6D); Octet(8); break;
                        case GenreTds.Guid: Octet(0x24); Octet(16); break;
                        case GenreTds.Binaire: Octet(0xA5); UShort(0xFFFF); break;
                        // varchar and char columns go out as nvarchar with this collation.
                        // SqlDataReader.GetDataTypeName therefore reports nvarchar where SQL
                        // Server would report varchar.
                        default: Octet(0xE7); UShort(col.LongueurTexte > 0 ? (ushort)(col.LongueurTexte * 2) : (ushort)0xFFFF); Octets(Collation); break;
                    }
                    BVarChar(col.Nom);
                }
            }

            public void Ligne(List<ColonneResultat> colonnes, object[] valeurs)
            {
                Octet(0xD1);
                for (int i = 0; i < colonnes.Count; i++)
                {
                    ColonneResultat col = colonnes[i];
                    object v = valeurs[i];
                    switch (col.Genre)
                    {
                        case GenreTds.Entier:
                            if (v == null) { Octet(0); break; }
                            long n = Convert.ToInt64(v);
                            Octet(col.Longueur);
                            if (col.Longueur == 1) Octet((byte)n);
                            else if (col.Longueur == 2) Octets(BitConverter.GetBytes((short)n));
                            else if (col.Longueur == 4) Int((int)n);
                            else Long(n);
                            break;
                        case GenreTds.Bit:
                            if (v == null) { Octet(0); break; }
                            bool blnVrai = v is bool ? (bool)v : v is string ? ((string)v == "1" || ((string)v).Equals("true", StringComparison.OrdinalIgnoreCase)) : Convert.ToInt64(v) != 0;
                            Octet(1); Octet((byte)(blnVrai ? 1 : 0));
                            break;
                        case GenreTds.DateHeure:
                            if (v == null) { Octet(0); break; }
                            DateTime dt = v is DateTime ? (DateTime)v : DateTime.Parse(Convert.ToString(v), System.Globalization.CultureInfo.InvariantCulture);
                            int jours = (dt.Date - new DateTime(1900, 1, 1)).Days;
                            long ticks300 = (long)Math.Round(dt.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond);
                            if (ticks300 >= 25920000) { jours++; ticks300 = 0; }
                            Octet(8); Int(jours); Int((int)ticks300);
                            break;
                        case GenreTds.Monnaie:
                            if (v == null) { Octet(0); break; }
                            long argent = (long)Math.Round(Convert.ToDecimal(v) * 10000m);
                            Octet(8); Int((int)(argent >> 32)); Int((int)(argent & 0xFFFFFFFF));
                            break;
                        case GenreTds.Decimal:
                            if (v == null) { Octet(0); break; }
                            var sd = new SqlDecimal(Math.Round(Convert.ToDecimal(v), col.Echelle));
                            sd = SqlDecimal.AdjustScale(sd, col.Echelle - sd.Scale, false);
                            byte lg = LongueurDecimal(col.Precision);
                            Octet(lg); Octet((byte)(sd.IsPositive ? 1 : 0));
                            int[] data = sd.Data;
                            for (int k = 0; k < (lg - 1) / 4; k++) Int(data[k]);
                            break;
                        case GenreTds.Flottant:
                            if (v == null) { Octet(0); break; }
                            Octet(8); Octets(BitConverter.GetBytes(Convert.ToDouble(v)));
                            break;
                        case GenreTds.Guid:
                            if (v == null) { Octet(0); break; }
                            Octet(16); Octets((v is Guid ? (Guid)v : new Guid(Convert.ToString(v))).ToByteArray());
                            break;
                        case GenreTds.Binaire:
                            Plp(v == null ? null : v as byte[] ?? Encoding.UTF8.GetBytes(Convert.ToString(v)));
                            break;
                        default:
                            string s = v == null ? null : v is DateTime ? MoteurSql.TexteDate((DateTime)v)
                                : v is byte[] ? Encoding.UTF8.GetString((byte[])v) : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
                            byte[] b = s == null ? null : Encoding.Unicode.GetBytes(s);
                            if (col.LongueurTexte == 0) { Plp(b); break; }
                            if (b == null) { UShort(0xFFFF); break; }
                            UShort((ushort)b.Length); Octets(b);
                            break;
                    }
                }
            }

            /// <summary>Valeur (max) : longueur totale, un morceau, puis le terminateur.</summary>
            private void Plp(byte[] b)
            {
                if (b == null) { Long(-1); return; }
                Long(b.Length);
                if (b.Length > 0) { Int(b.Length); Octets(b); }
                Int(0);
            }

            public static byte LongueurDecimal(byte precision)
            {
                return precision <= 9 ? (byte)5 : precision <= 19 ? (byte)9 : precision <= 28 ? (byte)13 : (byte)17;
            }
        }

        #endregion

        #region "Lecture des paramètres RPC"

        private class Lecteur
        {
            private readonly byte[] m_Octets;
            public int Pos;

            public Lecteur(byte[] octets) { m_Octets = octets; }

            public byte Octet() { return m_Octets[Pos++]; }
            public ushort UShort() { ushort v = BitConverter.ToUInt16(m_Octets, Pos); Pos += 2; return v; }
            public int Int() { int v = BitConverter.ToInt32(m_Octets, Pos); Pos += 4; return v; }
            public byte[] Octets(int n) { var b = new byte[n]; Buffer.BlockCopy(m_Octets, Pos, b, 0, n); Pos += n; return b; }
            public string Unicode(int nbCaracteres) { string s = Encoding.Unicode.GetString(m_Octets, Pos, nbCaracteres * 2); Pos += nbCaracteres * 2; return s; }

            /// <summary>TYPE_INFO puis valeur, rendue sous la forme que SQLite lie : long, double, texte, octets ou null.</summary>
            public object ValeurTypee()
            {
                byte type = Octet();
                switch (type)
                {
                    case 0x30: return (long)Octet();                      // tinyint
                    case 0x32: return (long)Octet();                      // bit
                    case 0x34: return (long)BitConverter.ToInt16(Octets(2), 0);
                    case 0x38: return (long)Int();
                    case 0x7F: return BitConverter.ToInt64(Octets(8), 0);
                    case 0x3B: return (double)BitConverter.ToSingle(Octets(4), 0);
                    case 0x3E: return BitConverter.ToDouble(Octets(8), 0);
                    case 0x3D: return DateHeure(8);
                    case 0x3A: return DateHeure(4);
                    case 0x3C: return Monnaie(8);
                    case 0x7A: return Monnaie(4);
                    case 0x26: case 0x68: case 0x6D: case 0x6E: case 0x6F: case 0x24:
                    {
                        Octet(); // longueur maxi
                        byte lg = Octet();
                        if (lg == 0) return null;
                        switch (type)
                        {
                            case 0x26: return lg == 1 ? Octet() : lg == 2 ? BitConverter.ToInt16(Octets(2), 0) : lg == 4 ? (long)Int() : BitConverter.ToInt64(Octets(8), 0);
                            case 0x68: return (long)Octet();
                            case 0x6D: return lg == 4 ? BitConverter.ToSingle(Octets(4), 0) : BitConverter.ToDouble(Octets(8), 0);
                            case 0x6E: return Monnaie(lg);
                            case 0x6F: return DateHeure(lg);
                            // A uniqueidentifier parameter is bound as uppercase text, so SQLite
                            // compares it as a string rather than as a GUID.
                            default: return new Guid(Octets(16)).ToString().ToUpperInvariant();
                        }
                    }
                    case 0x6A: case 0x6C:
                    {
                        Octet(); byte precision = Octet(), echelle = Octet();
                        byte lg = Octet();
                        if (lg == 0) return null;
                        bool blnPositif = Octet() == 1;
                        var data = new int[4];
                        for (int k = 0; k < (lg - 1) / 4; k++) data[k] = Int();
                        // A decimal or numeric parameter is bound as a double. Digits beyond about
                        // 15 significant ones are lost, unlike with SQL Server's exact decimal.
                        return (double)new SqlDecimal(precision, echelle, blnPositif, data).Value;
                    }
                    case 0x28: // date
                    {
                        byte lg = Octet();
                        if (lg == 0) return null;
                        return MoteurSql.TexteDate(new DateTime(1, 1, 1).AddDays(Entier3()));
                    }
                    case 0x2A: // datetime2
                    {
                        byte echelle = Octet();
                        byte lg = Octet();
                        if (lg == 0) return null;
                        byte[] t = Octets(lg - 3);
                        long unites = 0;
                        for (int k = t.Length - 1; k >= 0; k--) unites = (unites << 8) | t[k];
                        for (int k = echelle; k < 7; k++) unites *= 10;
                        return MoteurSql.TexteDate(MoteurSql.ArrondirDateSql(new DateTime(1, 1, 1).AddDays(Entier3()).AddTicks(unites)));
                    }
                    case 0xA7: case 0xAF: case 0xE7: case 0xEF: case 0xA5: case 0xAD:
                    {
                        bool blnTexte = type != 0xA5 && type != 0xAD;
                        ushort max = UShort();
                        if (blnTexte) Octets(5);
                        byte[] b;
                        if (max == 0xFFFF) b = LirePlp();
                        else
                        {
                            ushort lg = UShort();
                            b = lg == 0xFFFF ? null : Octets(lg);
                        }
                        return Convertir(type, b);
                    }
                    case 0x23: case 0x63: case 0x22: // text, ntext, image
                    {
                        Int();
                        if (type != 0x22) Octets(5);
                        int lg = Int();
                        return Convertir(type, lg < 0 ? null : Octets(lg));
                    }
                    default:
                        // Parameter types not listed here, such as time, datetimeoffset or
                        // sql_variant, throw instead of being bound as SQL Server would bind them.
                        throw new NotSupportedException("Type de paramètre TDS non pris en charge : 0x" + type.ToString("X2"));
                }
            }

            private int Entier3()
            {
                byte[] b = Octets(3);
                return b[0] | (b[1] << 8) | (b[2] << 16);
            }

            private byte[] LirePlp()
            {
                long total = BitConverter.ToInt64(Octets(8), 0);
                if (total == -1) return null;
                var ms = new MemoryStream();
                int lg;
                while ((lg = Int()) > 0) { byte[] b = Octets(lg); ms.Write(b, 0, lg); }
                return ms.ToArray();
            }

            private static object Convertir(byte type, byte[] b)
            {
                if (b == null) return null;
                switch (type)
                {
                    case 0xE7: case 0xEF: case 0x63: return Encoding.Unicode.GetString(b);
                    case 0xA7: case 0xAF: case 0x23: return Encodage1252.GetString(b);
                    default: return b;
                }
            }

            private object DateHeure(int lg)
            {
                DateTime dt;
                if (lg == 4)
                    dt = new DateTime(1900, 1, 1).AddDays(UShort()).AddMinutes(UShort());
                else
                {
                    int jours = Int(), ticks300 = Int();
                    dt = new DateTime(1900, 1, 1).AddDays(jours).AddTicks((long)Math.Round(ticks300 * (double)TimeSpan.TicksPerSecond / 300.0));
                }
                return MoteurSql.TexteDate(dt);
            }

            private object Monnaie(int lg)
            {
                long v = lg == 4 ? Int() : ((long)Int() << 32) | (uint)Int();
                return (double)(v / 10000m);
            }
        }

        #endregion
    }
}
