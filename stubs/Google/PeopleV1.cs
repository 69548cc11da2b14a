// Remplaçant de Google.Apis.People.v1 (client de l'API Google People v1) : le service, la liste
// des relations (connections) de "people/me" et ses données, répondues par les contacts du compte
// (même dossier local que les contacts GData, voir Magasin.cs). Le service repose sur le vrai
// BaseClientService de Google.Apis ; ses requêtes s'exécutent en local, sans HTTP.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Net;
using Google.Apis.People.v1.Data;
using Google.Apis.Services;
using Google.Stockage;

namespace Google.Apis.People.v1
{
    public class PeopleService : BaseClientService
    {
        public PeopleService(Initializer initializer) : base(initializer)
        {
            People = new PeopleResource(this);
        }

        public class Scope
        {
            /// <summary> Lecture et écriture des contacts. </summary>
            public const string Contacts = "https://www.googleapis.com/auth/contacts";
        }

        public virtual PeopleResource People { get; }

        public override string Name { get { return "people"; } }
        public override string BaseUri { get { return "https://people.googleapis.com/"; } }
        public override string BasePath { get { return ""; } }
        public override IList<string> Features { get { return new string[0]; } }
    }

    public class PeopleResource
    {
        public PeopleResource(PeopleService service)
        {
            Connections = new ConnectionsResource(service);
        }

        public virtual ConnectionsResource Connections { get; }

        public class ConnectionsResource
        {
            private readonly PeopleService m_Service;

            public ConnectionsResource(PeopleService service) { m_Service = service; }

            public virtual ListRequest List(string resourceName)
            {
                return new ListRequest(m_Service, resourceName);
            }

            /// <summary> Relations de la personne : seul "people/me" (le compte) est permis. </summary>
            public class ListRequest
            {
                private readonly PeopleService m_Service;

                public ListRequest(PeopleService service, string resourceName)
                {
                    m_Service = service;
                    ResourceName = resourceName;
                }

                public virtual string ResourceName { get; }

                /// <summary> Champs demandés (obligatoire pour le serveur, ex. "names,emailAddresses"). </summary>
                public virtual string PersonFields { get; set; }

                public ListConnectionsResponse Execute()
                {
                    lock (Magasin.Verrou)
                    {
                        string strCompte = ConnexionLocale.Compte(m_Service, PeopleService.Scope.Contacts);
                        if (ResourceName != "people/me")
                            throw ConnexionLocale.Erreur(m_Service, HttpStatusCode.Forbidden, "The caller does not have permission to request \"" + ResourceName + "\".");
                        if (string.IsNullOrWhiteSpace(PersonFields))
                            throw ConnexionLocale.Erreur(m_Service, HttpStatusCode.BadRequest, "personFields mask is required. Please specify one or more valid paths.");
                        List<Person> personnes = Magasin.Lire<List<Google.Contacts.Contact>>(strCompte, Magasin.m_str_FichierContacts)
                            .Select(c => new Person { ResourceName = "people/c" + IdPersonne(c.IdCourt), ETag = c.ETag })
                            .ToList();
                        return new ListConnectionsResponse { Connections = personnes, TotalPeople = personnes.Count, TotalItems = personnes.Count };
                    }
                }

                /// <summary> L'id People d'un contact est son id GData (hexadécimal) écrit en décimal. </summary>
                private static string IdPersonne(string strIdContact)
                {
                    ulong id;
                    return ulong.TryParse(strIdContact, NumberStyles.HexNumber, CultureInfo.InvariantCulture, out id) ? id.ToString(CultureInfo.InvariantCulture) : strIdContact;
                }
            }
        }
    }
}

namespace Google.Apis.People.v1.Data
{
    public class ListConnectionsResponse
    {
        public virtual IList<Person> Connections { get; set; }
        public virtual string NextPageToken { get; set; }
        public virtual int? TotalItems { get; set; }
        public virtual int? TotalPeople { get; set; }
    }

    public class Person
    {
        public virtual string ResourceName { get; set; }
        public virtual string ETag { get; set; }
    }
}
