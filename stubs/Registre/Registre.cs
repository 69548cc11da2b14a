// Remplaçant de la bibliothèque Registre de l'éditeur (classe Registre.Registre, non servie) :
// lit, écrit et supprime clés et valeurs à travers Microsoft.Win32.Registry (Mono les garde dans des fichiers).
using System;
using Microsoft.Win32;

namespace Registre
{
    /// <summary>Accès au registre : clés relatives à HKEY_CURRENT_USER, ou HKEY_LOCAL_MACHINE si demandé.</summary>
    public class Registre
    {
        private readonly bool m_bln_Machine;

        /// <param name="bln_Machine">True : HKEY_LOCAL_MACHINE ; False : HKEY_CURRENT_USER.</param>
        public Registre(bool bln_Machine)
        {
            m_bln_Machine = bln_Machine;
        }

        /// <summary>Racine : celle passée en dernier argument si c'en est une, sinon celle du constructeur.</summary>
        private RegistryKey Racine(object o_Racine)
        {
            RegistryKey racine = o_Racine as RegistryKey;
            if (racine != null) return racine;
            return m_bln_Machine ? Registry.LocalMachine : Registry.CurrentUser;
        }

        private static string Nettoyer(string str_Cle)
        {
            return (str_Cle ?? "").Trim('\\');
        }

        /// <summary>Valeur str_Nom de la clé str_Cle, ou str_Defaut si la clé ou la valeur manque.</summary>
        public string Lire(string str_Cle, string str_Nom, string str_Defaut, object o_Racine)
        {
            using (RegistryKey cle = Racine(o_Racine).OpenSubKey(Nettoyer(str_Cle)))
            {
                if (cle == null) return str_Defaut;
                object valeur = cle.GetValue(str_Nom);
                return valeur == null ? str_Defaut : Convert.ToString(valeur);
            }
        }

        /// <summary>Ecrit la valeur str_Nom de la clé str_Cle (créée au besoin).</summary>
        public void Ecrire(string str_Cle, string str_Nom, string str_Valeur, object o_Racine)
        {
            using (RegistryKey cle = Racine(o_Racine).CreateSubKey(Nettoyer(str_Cle)))
            {
                cle.SetValue(str_Nom, str_Valeur ?? "");
            }
        }

        /// <summary>Supprime la sous-clé str_SousCle de str_Cle, avec tout son contenu ; rien si elle manque.</summary>
        public void Supprimer_Cle_Registre(string str_Cle, string str_SousCle)
        {
            using (RegistryKey cle = Racine(null).OpenSubKey(Nettoyer(str_Cle), true))
            {
                if (cle != null) cle.DeleteSubKeyTree(Nettoyer(str_SousCle), false);
            }
        }

        /// <summary>Supprime la valeur str_Nom de la clé str_Cle ; rien si elle manque.</summary>
        public void Supprimer_Valeur_Registre(string str_Cle, string str_Nom)
        {
            using (RegistryKey cle = Racine(null).OpenSubKey(Nettoyer(str_Cle), true))
            {
                if (cle != null) cle.DeleteValue(str_Nom, false);
            }
        }
    }
}
