// Remplaçant de Google.GData.Client (bibliothèque cliente GData de Google, API Contacts) :
// entrées, flux, requêtes, lots (batch), réglages de connexion et exceptions appelés par
// 004_SynchronisationGmail2. Les requêtes s'exécutent sur le dossier local du compte (Magasin).
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace Google.GData.Client
{
    /// <summary> Réglages d'une connexion GData : application et login du compte (le mot de passe
    /// n'est pas vérifié : l'accès au compte est celui de la connexion OAuth). </summary>
    public class RequestSettings
    {
        public RequestSettings(string applicationName, string userName, string passWord)
        {
            Application = applicationName;
            m_str_Login = userName;
        }

        internal string Application { get; }
        internal string m_str_Login;
    }

    /// <summary> Entrée d'un flux (contact ou groupe) telle que le serveur la rend. </summary>
    [JsonObject(MemberSerialization.OptIn)]
    public abstract class Entry
    {
        [JsonProperty("id", Order = -2)]
        internal string IdCourt { get; set; }

        /// <summary> Login du compte qui détient l'entrée (fixé à la lecture). </summary>
        internal string Compte { get; set; }

        /// <summary> "contacts" ou "groups" : partie du chemin des adresses de l'entrée. </summary>
        internal abstract string Genre { get; }

        public string Id
        {
            get
            {
                if (IdCourt == null) return null;
                return "http://www.google.com/m8/feeds/" + Genre + "/" + Uri.EscapeDataString(Compte ?? "default") + "/base/" + IdCourt;
            }
        }

        [JsonProperty("etag", Order = -2)]
        internal string ETag { get; set; }

        [JsonProperty("updated", Order = -2)]
        public DateTime Updated { get; internal set; }

        [JsonProperty("title", Order = -2)]
        public string Title { get; set; }

        [JsonProperty("content", Order = -2)]
        public string Content { get; set; }

        [JsonProperty("author", Order = -2)]
        public string Author { get; set; }

        public GDataBatchEntryData BatchData { get; set; }
    }

    /// <summary> Flux renvoyé par une requête : une page d'entrées et le nombre total. </summary>
    public class Feed<T> where T : Entry
    {
        private readonly List<T> m_Entrees;

        internal Feed(List<T> entrees, int total, string strBatch)
        {
            m_Entrees = entrees;
            TotalResults = total;
            AtomFeed = new AtomFeed { Batch = strBatch };
        }

        public IEnumerable<T> Entries { get { return m_Entrees; } }
        public int TotalResults { get; }
        public AtomFeed AtomFeed { get; }
    }

    public class AtomFeed
    {
        /// <summary> Adresse où envoyer un lot d'opérations sur ce flux. </summary>
        public string Batch { get; internal set; }
    }

    public class AtomUri
    {
        internal AtomUri(string strContenu) { Content = strContenu; }
        public string Content { get; }
    }

    public class FeedQuery
    {
        public FeedQuery() { }
        public FeedQuery(string baseUri) { Uri = new Uri(baseUri); }
        public Uri Uri { get; set; }
    }

    public enum GDataBatchOperationType
    {
        insert,
        query,
        update,
        delete,
        Default
    }

    public class GDataBatchEntryData
    {
        public GDataBatchOperationType Type { get; set; }
    }

    /// <summary> Service GData : suppression d'une ressource désignée par son adresse. </summary>
    public abstract class Service
    {
        public abstract void Delete(Uri uriTarget, string eTag);
    }

    #region "Exceptions"
    /// <summary> Réponse d'erreur du serveur (404 introuvable, 412 version périmée, 400 requête invalide). </summary>
    public class GDataRequestException : Exception
    {
        public GDataRequestException(string message) : base(message) { }
    }

    public class GDataNotModifiedException : GDataRequestException
    {
        public GDataNotModifiedException(string message) : base(message) { }
    }

    /// <summary> Le compte n'existe pas (login inconnu). </summary>
    public class InvalidCredentialsException : Exception
    {
        public InvalidCredentialsException(string message) : base(message) { }
    }

    public class CaptchaRequiredException : Exception
    {
        public CaptchaRequiredException(string message) : base(message) { }
    }
    #endregion
}
