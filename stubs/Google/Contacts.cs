// Remplaçant de Google.GData.Contacts et Google.Contacts (client de l'API Google Contacts v3) :
// requêtes de contacts et de groupes, contact, groupe, appartenance aux groupes, photos, lots.
// ContactsRequest exécute chaque requête sur le dossier local du compte (voir Magasin.cs) :
// contacts.json, groupes.json et photos/<id>. Aucune requête ne part sur le réseau.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using Google.GData.Client;
using Google.GData.Contacts;
using Google.GData.Extensions;
using Google.Stockage;
using Newtonsoft.Json;

namespace Google.GData.Contacts
{
    public class ContactsQuery : FeedQuery
    {
        public ContactsQuery(string baseUri) : base(baseUri) { }

        public static string CreateContactsUri(string userID)
        {
            return "https://www.google.com/m8/feeds/contacts/" + userID + "/full";
        }

        /// <summary> Id du groupe dont on veut les contacts (vide : tous les contacts). </summary>
        public string Group { get; set; }
    }

    public class GroupsQuery : FeedQuery
    {
        public GroupsQuery(string baseUri) : base(baseUri) { }

        public static string CreateGroupsUri(string userID)
        {
            return "https://www.google.com/m8/feeds/groups/" + userID + "/full";
        }
    }

    public class GroupMembership
    {
        /// <summary> Id du groupe. </summary>
        [JsonProperty("href")] public string HRef { get; set; }
    }

    /// <summary> Contenu d'un contact (éléments gd:*). </summary>
    public class ContactEntry
    {
        private Name m_Nom;

        /// <summary> Contact qui porte cette entrée (pour ses adresses), Nothing pour une entrée seule. </summary>
        internal Google.Contacts.Contact Proprietaire { get; set; }

        public Name Name
        {
            get
            {
                if (m_Nom == null) m_Nom = new Name();
                return m_Nom;
            }
            set { m_Nom = value; }
        }

        public List<EMail> Emails { get; } = new List<EMail>();
        public List<PhoneNumber> Phonenumbers { get; } = new List<PhoneNumber>();
        public List<StructuredPostalAddress> PostalAddresses { get; } = new List<StructuredPostalAddress>();
        public List<Organization> Organizations { get; } = new List<Organization>();
        public List<IMAddress> IMs { get; } = new List<IMAddress>();
        public List<ExtendedProperty> ExtendedProperties { get; } = new List<ExtendedProperty>();
        public List<GroupMembership> GroupMembership { get; } = new List<GroupMembership>();

        /// <summary>
        /// The library takes this address from the edit link the server sent with the entry. Here
        /// it is built from the owning contact's account and id. So it is null for a ContactEntry
        /// made on its own, or for a contact that was never inserted.
        /// </summary>
        public AtomUri EditUri
        {
            get
            {
                if (Proprietaire == null || Proprietaire.IdCourt == null) return null;
                return new AtomUri("https://www.google.com/m8/feeds/contacts/" + Uri.EscapeDataString(Proprietaire.Compte) + "/full/" + Proprietaire.IdCourt);
            }
        }
    }

    /// <summary> Service des contacts : suppression par adresse (contact, groupe ou photo). </summary>
    public class ContactsService : Service
    {
        private readonly Google.Contacts.ContactsRequest m_Requete;

        /// <summary>
        /// The library's ContactsService is built from an application name and sends HTTP requests.
        /// This one is made only by a ContactsRequest, and its Delete works on that request's local
        /// files.
        /// </summary>
        internal ContactsService(Google.Contacts.ContactsRequest requete)
        {
            m_Requete = requete;
        }

        public override void Delete(Uri uriTarget, string eTag)
        {
            m_Requete.SupprimerParAdresse(uriTarget, eTag);
        }
    }
}

namespace Google.Contacts
{
    [JsonObject(MemberSerialization.OptIn)]
    public class Contact : Entry
    {
        public Contact()
        {
            ContactEntry = new ContactEntry { Proprietaire = this };
        }

        internal override string Genre { get { return "contacts"; } }

        public ContactEntry ContactEntry { get; }

        [JsonProperty("name")]
        public Name Name { get { return ContactEntry.Name; } set { ContactEntry.Name = value; } }
        [JsonProperty("emails")]
        public List<EMail> Emails { get { return ContactEntry.Emails; } }
        [JsonProperty("phoneNumbers")]
        public List<PhoneNumber> Phonenumbers { get { return ContactEntry.Phonenumbers; } }
        [JsonProperty("postalAddresses")]
        public List<StructuredPostalAddress> PostalAddresses { get { return ContactEntry.PostalAddresses; } }
        [JsonProperty("organizations")]
        public List<Organization> Organizations { get { return ContactEntry.Organizations; } }
        [JsonProperty("ims")]
        public List<IMAddress> IMs { get { return ContactEntry.IMs; } }
        [JsonProperty("extendedProperties")]
        public List<ExtendedProperty> ExtendedProperties { get { return ContactEntry.ExtendedProperties; } }
        [JsonProperty("groupMembership")]
        public List<GroupMembership> GroupMembership { get { return ContactEntry.GroupMembership; } }

        /// <summary> ETag de la photo ; Nothing quand le contact n'a pas de photo. </summary>
        [JsonProperty("photoEtag")]
        public string PhotoEtag { get; internal set; }

        /// <summary>
        /// The library reads this address from the photo link of the entry. Here it is built from
        /// the account and id, so it is set even while PhotoEtag is null.
        /// </summary>
        public Uri PhotoUri
        {
            get
            {
                if (IdCourt == null) return null;
                return new Uri("https://www.google.com/m8/feeds/photos/media/" + Uri.EscapeDataString(Compte) + "/" + IdCourt);
            }
        }

        public EMail PrimaryEmail { get { return Emails.FirstOrDefault(e => e.Primary); } }
        public PhoneNumber PrimaryPhonenumber { get { return Phonenumbers.FirstOrDefault(p => p.Primary); } }
    }

    [JsonObject(MemberSerialization.OptIn)]
    public class Group : Entry
    {
        internal override string Genre { get { return "groups"; } }
    }

    /// <summary>
    /// Requêtes sur les contacts et groupes du compte nommé par les réglages. Un compte inconnu
    /// (pas de dossier) donne InvalidCredentialsException ; une entrée introuvable donne
    /// GDataRequestException (404). Comme le serveur, une requête de flux rend au plus 25 entrées
    /// (TotalResults donne le nombre total).
    /// </summary>
    public class ContactsRequest
    {
        #region "Déclarations"
        private const int m_int_TaillePage = 25;
        private static readonly Regex m_RegexAdresse = new Regex(@"^/m8/feeds/(contacts|groups|photos/media)/([^/]+)(?:/(?:full|base))?(?:/([^/]+))?/?$", RegexOptions.IgnoreCase);
        private readonly RequestSettings m_Reglages;
        #endregion

        public ContactsRequest(RequestSettings settings)
        {
            if (settings == null) throw new ArgumentNullException("settings");
            m_Reglages = settings;
            Service = new ContactsService(this);
        }

        public ContactsService Service { get; }

        #region "Requêtes"
        /// <summary>
        /// The library queries the server and can page through the whole feed. This reads the
        /// account's stored list, applies only the Group filter and keeps the first 25 entries.
        /// With 30 matching contacts, the feed holds 25 entries and is given 30 as the total, and
        /// no further page can be fetched.
        /// </summary>
        public Feed<T> Get<T>(FeedQuery q) where T : Entry
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<T> lst = LireListe<T>(strCompte);
                ContactsQuery cq = q as ContactsQuery;
                if (typeof(T) == typeof(Contact) && cq != null && !string.IsNullOrEmpty(cq.Group))
                    lst = lst.Where(e => (e as Contact).GroupMembership.Any(g => g.HRef == cq.Group)).ToList();
                return new Feed<T>(lst.Take(m_int_TaillePage).ToList(), lst.Count, AdresseLot(q.Uri));
            }
        }

        /// <summary> Flux d'une adresse : celle d'une entrée (son adresse d'édition) ou celle d'un flux entier. </summary>
        public Feed<T> Get<T>(Uri uri) where T : Entry
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<T> lst = LireListe<T>(strCompte);
                Match m = m_RegexAdresse.Match(uri.AbsolutePath);
                if (!m.Success) throw new GDataRequestException("Bad Request: " + uri);
                if (m.Groups[3].Success)
                    lst = lst.Where(e => e.IdCourt == m.Groups[3].Value).ToList();
                return new Feed<T>(lst.Take(m_int_TaillePage).ToList(), lst.Count, AdresseLot(uri));
            }
        }

        public T Insert<T>(Uri address, T entry) where T : Entry
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<T> lst = LireListe<T>(strCompte);
                T nouvelle = Magasin.Copier(entry);
                nouvelle.IdCourt = Magasin.NouvelId();
                nouvelle.Compte = strCompte;
                Contact contact = nouvelle as Contact;
                if (contact != null) contact.PhotoEtag = null;
                Estampiller(nouvelle);
                lst.Add(nouvelle);
                EcrireListe(strCompte, lst);
                return Magasin.Copier(nouvelle).AvecCompte(strCompte);
            }
        }

        /// <summary>
        /// No ETag is compared here, whereas the service rejects an update carrying a stale ETag
        /// with 412. Updating from an old copy therefore overwrites later changes, except the photo
        /// ETag, which is always taken from the stored contact.
        /// </summary>
        public T Update<T>(T entry) where T : Entry
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<T> lst = LireListe<T>(strCompte);
                int index = IndexEntree(lst, entry);
                T maj = Magasin.Copier(entry);
                maj.Compte = strCompte;
                Contact contact = maj as Contact;
                if (contact != null) contact.PhotoEtag = (lst[index] as Contact).PhotoEtag;
                Estampiller(maj);
                lst[index] = maj;
                EcrireListe(strCompte, lst);
                return Magasin.Copier(maj).AvecCompte(strCompte);
            }
        }

        /// <summary>
        /// Like Update, this deletes without comparing ETags. Only SupprimerParAdresse, reached
        /// through Service.Delete, gives the 412 for a stale ETag.
        /// </summary>
        public void Delete<T>(T entry) where T : Entry
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<T> lst = LireListe<T>(strCompte);
                Supprimer(strCompte, lst, IndexEntree(lst, entry));
            }
        }

        public T Retrieve<T>(T entry) where T : Entry
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<T> lst = LireListe<T>(strCompte);
                return lst[IndexEntree(lst, entry)];
            }
        }

        /// <summary>
        /// Lot d'opérations : chacune suit le Type de son BatchData, sinon defaultOperation. Comme sur
        /// le serveur, une opération en échec n'arrête pas le lot : son entrée manque au résultat.
        /// </summary>
        public Feed<T> Batch<T>(List<T> entries, Uri batchUri, GDataBatchOperationType defaultOperation) where T : Entry
        {
            List<T> resultats = new List<T>();
            Uri adresseFlux = new Uri(batchUri.AbsoluteUri.Replace("/batch", ""));
            foreach (T entree in entries)
            {
                GDataBatchOperationType operation = entree.BatchData != null && entree.BatchData.Type != GDataBatchOperationType.Default ? entree.BatchData.Type : defaultOperation;
                try
                {
                    switch (operation)
                    {
                        case GDataBatchOperationType.insert: resultats.Add(Insert(adresseFlux, entree)); break;
                        case GDataBatchOperationType.update: resultats.Add(Update(entree)); break;
                        case GDataBatchOperationType.delete: Delete(entree); resultats.Add(entree); break;
                        default: resultats.Add(Retrieve(entree)); break;
                    }
                }
                catch (GDataRequestException)
                {
                }
            }
            return new Feed<T>(resultats, resultats.Count, batchUri.AbsoluteUri);
        }
        #endregion

        #region "Photos"
        public Stream GetPhoto(Contact entry)
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<Contact> lst = LireListe<Contact>(strCompte);
                Contact contact = lst[IndexEntree(lst, entry)];
                string strChemin = Magasin.CheminPhoto(strCompte, contact.IdCourt);
                if (contact.PhotoEtag == null || !File.Exists(strChemin))
                    throw new GDataRequestException("Not Found: the contact has no photo");
                return new MemoryStream(File.ReadAllBytes(strChemin));
            }
        }

        public void SetPhoto(Contact entry, Stream photoStream)
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                List<Contact> lst = LireListe<Contact>(strCompte);
                Contact contact = lst[IndexEntree(lst, entry)];
                MemoryStream ms = new MemoryStream();
                photoStream.CopyTo(ms);
                if (ms.Length == 0) throw new GDataRequestException("Bad Request: empty photo");
                string strChemin = Magasin.CheminPhoto(strCompte, contact.IdCourt);
                Directory.CreateDirectory(Path.GetDirectoryName(strChemin));
                File.WriteAllBytes(strChemin, ms.ToArray());
                contact.PhotoEtag = Magasin.NouvelETag();
                Estampiller(contact);
                EcrireListe(strCompte, lst);
            }
        }

        /// <summary> Suppression par adresse (Service.Delete) ; un eTag périmé donne 412. </summary>
        internal void SupprimerParAdresse(Uri uriTarget, string strETag)
        {
            lock (Magasin.Verrou)
            {
                string strCompte = Compte();
                Match m = m_RegexAdresse.Match(uriTarget.AbsolutePath);
                if (!m.Success || !m.Groups[3].Success) throw new GDataRequestException("Bad Request: " + uriTarget);
                string strGenre = m.Groups[1].Value.ToLowerInvariant();
                string strId = m.Groups[3].Value;
                if (strGenre == "groups")
                {
                    List<Group> groupes = LireListe<Group>(strCompte);
                    int index = IndexEntree(groupes, strId);
                    VerifierETag(groupes[index].ETag, strETag);
                    Supprimer(strCompte, groupes, index);
                    return;
                }
                List<Contact> lst = LireListe<Contact>(strCompte);
                int i = IndexEntree(lst, strId);
                if (strGenre == "contacts")
                {
                    VerifierETag(lst[i].ETag, strETag);
                    Supprimer(strCompte, lst, i);
                    return;
                }
                Contact contact = lst[i];
                if (contact.PhotoEtag == null) throw new GDataRequestException("Not Found: the contact has no photo");
                VerifierETag(contact.PhotoEtag, strETag);
                File.Delete(Magasin.CheminPhoto(strCompte, contact.IdCourt));
                contact.PhotoEtag = null;
                Estampiller(contact);
                EcrireListe(strCompte, lst);
            }
        }
        #endregion

        #region "Stockage"
        /// <summary> Login du compte des réglages ; un compte sans dossier refuse la connexion. </summary>
        private string Compte()
        {
            string strLogin = m_Reglages.m_str_Login;
            if (!Magasin.CompteExiste(strLogin))
                throw new InvalidCredentialsException("Invalid credentials: unknown account '" + strLogin + "'");
            return strLogin;
        }

        private static string Fichier<T>()
        {
            if (typeof(T) == typeof(Contact)) return Magasin.m_str_FichierContacts;
            if (typeof(T) == typeof(Group)) return Magasin.m_str_FichierGroupes;
            throw new NotSupportedException(typeof(T).Name);
        }

        private static List<T> LireListe<T>(string strCompte) where T : Entry
        {
            List<T> lst = Magasin.Lire<List<T>>(strCompte, Fichier<T>());
            foreach (T e in lst) e.Compte = strCompte;
            return lst;
        }

        private static void EcrireListe<T>(string strCompte, List<T> lst) where T : Entry
        {
            Magasin.Ecrire(strCompte, Fichier<T>(), lst);
        }

        private static int IndexEntree<T>(List<T> lst, Entry entry) where T : Entry
        {
            if (entry == null || entry.IdCourt == null) throw new GDataRequestException("Bad Request: the entry has no id (not read from the server)");
            return IndexEntree(lst, entry.IdCourt);
        }

        private static int IndexEntree<T>(List<T> lst, string strId) where T : Entry
        {
            int index = lst.FindIndex(e => e.IdCourt == strId);
            if (index < 0) throw new GDataRequestException("Not Found: " + strId);
            return index;
        }

        /// <summary> Retire l'entrée ; un contact perd sa photo, un groupe disparaît des appartenances. </summary>
        private static void Supprimer<T>(string strCompte, List<T> lst, int index) where T : Entry
        {
            T entree = lst[index];
            lst.RemoveAt(index);
            EcrireListe(strCompte, lst);
            if (entree is Contact)
            {
                string strPhoto = Magasin.CheminPhoto(strCompte, entree.IdCourt);
                if (File.Exists(strPhoto)) File.Delete(strPhoto);
            }
            else
            {
                List<Contact> contacts = LireListe<Contact>(strCompte);
                foreach (Contact c in contacts)
                {
                    if (c.GroupMembership.RemoveAll(g => g.HRef == entree.Id) > 0)
                        Estampiller(c);
                }
                EcrireListe(strCompte, contacts);
            }
        }

        /// <summary> Chaque écriture donne une nouvelle version (ETag) et la date de mise à jour. </summary>
        private static void Estampiller(Entry entree)
        {
            entree.ETag = Magasin.NouvelETag();
            entree.Updated = DateTime.Now;
            Contact contact = entree as Contact;
            if (contact != null && !string.IsNullOrEmpty(contact.Name.FullName))
                contact.Title = contact.Name.FullName;
        }

        private static void VerifierETag(string strActuel, string strDemande)
        {
            if (!string.IsNullOrEmpty(strDemande) && strDemande != "*" && strDemande != strActuel)
                throw new GDataRequestException("Precondition Failed: the entry was changed since it was read");
        }

        private static string AdresseLot(Uri uri)
        {
            return uri.GetLeftPart(UriPartial.Path).TrimEnd('/') + "/batch";
        }
        #endregion
    }

    internal static class ExtensionsEntree
    {
        public static T AvecCompte<T>(this T entree, string strCompte) where T : Entry
        {
            entree.Compte = strCompte;
            return entree;
        }
    }
}
