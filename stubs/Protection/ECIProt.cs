// Remplaçant de ECIProt.Lecture (lecture des protections : jeton logiciel, clés USB et réseau, bibliothèque de
// l'éditeur non servie). Le jeton logiciel est le fichier .ejp qu'écrit ECIControl.Protection ; les clés sont des
// appareils : aucune n'est branchée ici, chaque lecture de clé le dit ; les codes de modification sont refusés.
// Les réglages (type de protection choisi, serveurs des clés réseau) sont gardés dans le registre.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using ECIApp.Declarations;
using ECIControl;
using Microsoft.Win32;

namespace ECIProt.Lecture
{
    /// <summary>Types de protection ; les noms des familles d'appelants désignent les valeurs de la liste de la fenêtre.</summary>
    public enum TypeCleProtection
    {
        CleLogiciel = 0, CleElectronique = 0, eBoiteNoire_v3 = 0,
        SmartKeyPR = 1, CleReseau = 1, eKeys_PR_v1 = 1,
        Rainbow = 2, Rainbow_Hardlock = 2,
        SmartKeyReseau = 3, Smartkey = 3, eKeys_NET_v1 = 3,
        UnikeyStandalone = 4, Unikey_Standard = 4, UNIKEY_STD = 4, eKeys_UCR_STD_v1 = 4,
        UnikeyProReseau = 5, Unikey_Pro = 5, UNIKEY_PRO = 5, eKeys_NET_Pro_v1 = 5,
        UnikeyLockeyStandalone = 6, Unikey_Time = 6, eKeys_UCR_PRO_v1 = 6
    }

    public enum SousTypeCleProtection { Aucun = 0 }

    /// <summary>Contenu d'un jeton logiciel lu.</summary>
    public struct sParametresECIProt
    {
        public string CodeProduit;
        public string PathDossierAppli;
        public string Path;
        public string Version;
        public string NumSerie;
        public string NumMAJ;
        public string CodeModification;
        public Protection.TypeEtatJeton EtatJeton;
        public DateTime DateLimite;
        public int Modules_Presents;
        public double Valeur;
        public int ErreurNum;
        public string ErreurDescription;
    }

    /// <summary>Résultat de la lecture d'une clé Unikey.</summary>
    public struct RetourLectureClef
    {
        public int Valeur;
        public DateTime DateLimite;
        public int NbClefConnected;
        public int TypeClef;
        public string NumSerie;
        public bool EstDepasse;
    }

    /// <summary>Identifiants du compte client sur le site de l'éditeur (gardés dans le registre).</summary>
    public class InfosConnexion
    {
        public string str_Login { get; set; } = "";
        public string str_Mdp { get; set; } = "";
    }

    /// <summary>Lecteur des protections de l'éditeur.</summary>
    public class LectureProtection
    {
        #region "Registre"
        private const string CLE_LICENCE = @"Software\Licence";

        public string REGISTRE_LICENCE { get { return CLE_LICENCE; } }

        private static string LireRegistre(string str_Cle, string str_Nom, string str_Defaut)
        {
            using (RegistryKey cle = Registry.CurrentUser.OpenSubKey(str_Cle))
            {
                object v = cle == null ? null : cle.GetValue(str_Nom);
                return v == null ? str_Defaut : Convert.ToString(v);
            }
        }

        private static void EcrireRegistre(string str_Cle, string str_Nom, string str_Valeur)
        {
            using (RegistryKey cle = Registry.CurrentUser.CreateSubKey(str_Cle))
                cle.SetValue(str_Nom, str_Valeur ?? "");
        }

        public string REGISTRE_SMARTKEY_NET
        {
            get { return LireRegistre(CLE_LICENCE + @"\SmartKey", "NET", ""); }
            set { EcrireRegistre(CLE_LICENCE + @"\SmartKey", "NET", value); }
        }

        public string REGISTRE_UNIKEY_PRO_IP
        {
            get { return LireRegistre(CLE_LICENCE + @"\Unikey", "IP", ""); }
            set { EcrireRegistre(CLE_LICENCE + @"\Unikey", "IP", value); }
        }

        public string REGISTRE_UNIKEY_PRO_PORT
        {
            get { return LireRegistre(CLE_LICENCE + @"\Unikey", "Port", ""); }
            set { EcrireRegistre(CLE_LICENCE + @"\Unikey", "Port", value); }
        }

        public InfosConnexion InfosConnexion
        {
            get { return new InfosConnexion { str_Login = LireRegistre(CLE_LICENCE, "Login", ""), str_Mdp = LireRegistre(CLE_LICENCE, "MotDePasse", "") }; }
        }

        /// <summary>Type de protection gardé pour l'application (le jeton logiciel la première fois).</summary>
        public int TypeProtection(string str_Application)
        {
            int type;
            return int.TryParse(LireRegistre(CLE_LICENCE + @"\TypeProtection", str_Application ?? "", "0"), out type) ? type : 0;
        }

        public void EnregistrerTypeProtection(string str_Application, TypeCleProtection type)
        {
            EcrireRegistre(CLE_LICENCE + @"\TypeProtection", str_Application ?? "", ((int)type).ToString(CultureInfo.InvariantCulture));
        }
        #endregion

        #region "Jeton logiciel"
        /// <summary>Lit le jeton &lt;PathDossierAppli&gt;\&lt;CodeProduit&gt;.ejp ; un jeton absent donne l'état Vide et une erreur.</summary>
        public sParametresECIProt LireCleLogiciel(sParametresECIProt parametres, bool bln_LectureForcee)
        {
            sParametresECIProt r = parametres;
            r.ErreurNum = 0;
            r.ErreurDescription = "";
            string fichier = ECIControl.FichierJeton.Trouver(parametres.PathDossierAppli, parametres.CodeProduit);
            if (fichier == null)
            {
                r.EtatJeton = Protection.TypeEtatJeton.Vide;
                r.ErreurNum = Protection.ERR_INTROUVABLE;
                r.ErreurDescription = "Jeton de protection introuvable dans " + parametres.PathDossierAppli;
                return r;
            }
            try
            {
                Dictionary<string, string> c = ECIControl.FichierJeton.Lire(fichier);
                CultureInfo ci = CultureInfo.InvariantCulture;
                r.Path = fichier;
                r.Version = Champ(c, "Version");
                r.NumSerie = Champ(c, "NumSerie");
                r.NumMAJ = Champ(c, "NumMAJ");
                r.CodeModification = Champ(c, "CodeModification");
                r.EtatJeton = (Protection.TypeEtatJeton)int.Parse(Champ(c, "EtatJeton"), ci);
                r.DateLimite = DateTime.Parse(Champ(c, "DateLimite"), ci, DateTimeStyles.RoundtripKind);
                r.Valeur = double.Parse(Champ(c, "Valeur"), ci);
                r.Modules_Presents = (int)r.Valeur;
                // Un jeton d'évaluation ou de location dont la date limite est passée n'est plus actif.
                if ((r.EtatJeton == Protection.TypeEtatJeton.Evaluation || r.EtatJeton == Protection.TypeEtatJeton.Location) && r.DateLimite < DateTime.Now)
                    r.EtatJeton = Protection.TypeEtatJeton.Inactif;
            }
            catch (Exception ex)
            {
                r.EtatJeton = Protection.TypeEtatJeton.Vide;
                r.ErreurNum = Protection.ERR_PARAMETRES;
                r.ErreurDescription = "Jeton de protection illisible : " + ex.Message;
            }
            return r;
        }

        private static string Champ(Dictionary<string, string> c, string str_Nom)
        {
            string v;
            return c.TryGetValue(str_Nom, out v) ? v : "";
        }

        /// <summary>Validité d'un code de modification : ce remplaçant n'en accepte aucun.</summary>
        public bool TesterValiditeCodeModification(string str_Code, TypeCleProtection type)
        {
            return false;
        }
        #endregion

        #region "Clés physiques"
        private readonly Dictionary<TypeCleProtection, int> m_NumErreur = new Dictionary<TypeCleProtection, int>();
        private readonly Dictionary<TypeCleProtection, string> m_Erreur = new Dictionary<TypeCleProtection, string>();
        public const int ERR_AUCUNE_CLE = -1;

        /// <summary>Nombre de clés du type branchées sur ce poste : aucun appareil n'est présent ici.</summary>
        private int NbClesBranchees(TypeCleProtection type)
        {
            return 0;
        }

        private void NoterErreur(TypeCleProtection type, int num, string description)
        {
            m_NumErreur[type] = num;
            m_Erreur[type] = description;
        }

        /// <summary>Lecture forcée des ports : la valeur du jeton logiciel (type 7) telle quelle, sinon celle de la clé branchée.</summary>
        public double Lire_Cle_Physique(double valeur, int int_Type = 0)
        {
            if (int_Type == 7) return valeur;
            return ERR_AUCUNE_CLE;
        }

        public double LireClePhysique_Rainbow()
        {
            return NbClesBranchees(TypeCleProtection.Rainbow) == 0 ? ERR_AUCUNE_CLE : 0;
        }

        public double LireClePhysique_Eutron()
        {
            return NbClesBranchees(TypeCleProtection.SmartKeyPR) == 0 ? ERR_AUCUNE_CLE : 0;
        }

        public RetourLectureClef LireCleUNIKEYSTD()
        {
            RetourLectureClef r = new RetourLectureClef();
            r.NbClefConnected = NbClesBranchees(TypeCleProtection.UNIKEY_STD);
            r.DateLimite = DateTime.MaxValue;
            r.NumSerie = "";
            if (r.NbClefConnected == 0) NoterErreur(TypeCleProtection.UNIKEY_STD, 200, "Aucune clé Unikey n'est connectée à ce poste.");
            return r;
        }

        public int Num_Erreur(TypeCleProtection type)
        {
            int n;
            return m_NumErreur.TryGetValue(type, out n) ? n : 0;
        }

        public string Erreur(TypeCleProtection type)
        {
            string s;
            return m_Erreur.TryGetValue(type, out s) ? s : "";
        }

        public int Resultat_Lecture { get; private set; }
        public int Nb_User { get; private set; }

        /// <summary>Lit la clé Unikey PRO du serveur réseau réglé ; aucune clé n'est joignable ici.</summary>
        public int LireCleUNIKEYPro(long lng_CodeEditeur, tApplication application)
        {
            Nb_User = 0;
            Resultat_Lecture = ERR_AUCUNE_CLE;
            NoterErreur(TypeCleProtection.UNIKEY_PRO, 201, "Aucune clé Unikey PRO trouvée sur le serveur " + REGISTRE_UNIKEY_PRO_IP + ":" + REGISTRE_UNIKEY_PRO_PORT + ".");
            return 0;
        }

        public void FermerUnikeyPro()
        {
            Nb_User = 0;
        }

        /// <summary>Modules connus des clés réseau, par bit.</summary>
        public Dictionary<int, string> Liste_Nom_Modules
        {
            get
            {
                Dictionary<int, string> liste = new Dictionary<int, string>();
                foreach (ModuleEnum m in Enum.GetValues(typeof(ModuleEnum))) liste[(int)m] = m.ToString();
                return liste;
            }
        }

        /// <summary>Nombre de licences du module sur la clé SmartKey réseau ; aucune clé n'est joignable ici.</summary>
        public int LireModuleCleReseau(int int_Module, ref string str_Texte)
        {
            str_Texte = "Aucune clé SmartKey trouvée (" + REGISTRE_SMARTKEY_NET + ")";
            return ERR_AUCUNE_CLE;
        }

        /// <summary>Ecrit le fichier de connexion au serveur de clé Unikey PRO.</summary>
        public void Creer_Fichier_Unikey_INI(string str_Fichier, string str_Serveur, string str_Port)
        {
            File.WriteAllLines(str_Fichier, new[] { "[NetUniKey]", "Serveur=" + str_Serveur, "Port=" + str_Port });
        }
        #endregion
    }
}
