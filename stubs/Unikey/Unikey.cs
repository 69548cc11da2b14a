// Remplaçant de Programmation_Unikey (écriture dans une clé USB Unikey, bibliothèque de l'éditeur non servie) :
// une clé est un appareil ; ici aucune n'est branchée, donc aucune écriture n'aboutit.
using System;

namespace Programmation_Unikey
{
    /// <summary>Programmation d'une clé Unikey branchée sur le poste.</summary>
    public class cls_Unikey
    {
        /// <summary>Date limite à écrire dans la clé avec la valeur des modules.</summary>
        public DateTime Date_Limit_Max { get; set; }

        /// <summary>Dernière erreur rencontrée.</summary>
        public string Erreur { get; private set; } = "";

        /// <summary>Nombre de clés Unikey branchées : aucun appareil n'est présent ici.</summary>
        public int NbClesConnectees()
        {
            return 0;
        }

        /// <summary>Ecrit la valeur des modules (et Date_Limit_Max) dans la clé branchée ; False sans clé.</summary>
        public bool Ecrire(object valeur)
        {
            if (NbClesConnectees() != 1)
            {
                Erreur = "Aucune clé Unikey n'est connectée à ce poste.";
                return false;
            }
            return true;
        }
    }
}
