// Remplaçant des serveurs Google APIs (People, Calendar) : ce que le serveur fait du jeton
// d'accès. Le UserCredential vient du vrai courtier Google.Apis.Auth (client_secret.json et jeton
// stocké dans son FileDataStore) ; le serveur local reconnaît le compte à son jeton d'accès
// (access_token = login du compte, dossier sous la racine du Magasin), vérifie qu'il n'a pas
// expiré (le rafraîchir demanderait le réseau) et qu'il porte la portée (scope) du service.
using System;
using System.Linq;
using System.Net;
using Google.Apis.Auth.OAuth2;
using Google.Apis.Auth.OAuth2.Responses;
using Google.Apis.Requests;
using Google.Apis.Services;

namespace Google.Stockage
{
    internal static class ConnexionLocale
    {
        /// <summary> Login du compte désigné par le jeton du service, ou l'erreur que rendrait le serveur. </summary>
        public static string Compte(BaseClientService service, string strPortee)
        {
            UserCredential credential = service.HttpClientInitializer as UserCredential;
            TokenResponse jeton = credential == null ? null : credential.Token;
            if (jeton == null || string.IsNullOrEmpty(jeton.AccessToken))
                throw Erreur(service, HttpStatusCode.Unauthorized, "Login Required.");
            if (!jeton.ExpiresInSeconds.HasValue || jeton.IssuedUtc.AddSeconds(jeton.ExpiresInSeconds.Value) <= DateTime.UtcNow)
                throw Erreur(service, HttpStatusCode.Unauthorized, "Request had invalid authentication credentials: the access token has expired.");
            if (jeton.Scope == null || !jeton.Scope.Split(' ').Contains(strPortee))
                throw Erreur(service, HttpStatusCode.Forbidden, "Request had insufficient authentication scopes.");
            if (!Magasin.CompteExiste(jeton.AccessToken))
                throw Erreur(service, HttpStatusCode.Unauthorized, "Invalid Credentials");
            return jeton.AccessToken;
        }

        public static GoogleApiException Erreur(BaseClientService service, HttpStatusCode code, string strMessage)
        {
            return new GoogleApiException(service.Name, strMessage)
            {
                HttpStatusCode = code,
                Error = new RequestError { Code = (int)code, Message = strMessage }
            };
        }
    }
}
