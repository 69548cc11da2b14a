// Remplaçant de ECIApp.Declarations (déclarations des applications et des modules de l'éditeur, non servies) :
// les noms des deux familles d'appelants (ECIApp et PRIVILIXApp) désignent les mêmes valeurs.
namespace ECIApp.Declarations
{
    /// <summary>Applications protégées ; « jeton &lt;n&gt; » en ligne de commande donne ce numéro.</summary>
    public enum tApplication
    {
        Multidoc = 1,
        ValneNia = 2,
        ValneniaOT = 2,
        Quantiplan = 3,
        Verifao = 4,
        Planning_Ressources = 5,
        Planning = 5,
        PrivilixPlanning = 5
    }

    /// <summary>Modules : un bit chacun dans la valeur d'un jeton ou d'une clé.</summary>
    public enum ModuleEnum
    {
        MDDescriptif = 1,
        MDEstimatif = 2,
        MDQuantitatif = 4,
        MDDigital = 8,
        MDAnalyse = 16,
        MDBatiC = 32,
        OGBase = 128,
        OGPresence = 256,
        OGSuiviChantier = 512,
        OGFacturation = 1024,
        MDPlanning = 2048,
        OGCRC = 4096,
        Liao = 8192,
        Bimestim = 16384
    }

    /// <summary>Les mêmes bits sous les noms des clés réseau.</summary>
    public enum TypeModule
    {
        DESCRIPTIF = 1,
        ESTIMATIF = 2,
        QUANTITATIF = 4,
        DIGITAL = 8,
        ANALYSE_D_OFFRE = 16,
        ANALYSE_OFFRES = 16,
        BATISSEUR = 32,
        BATIC = 32,
        GESTION_COMMERCIALE = 128,
        BASE = 128,
        GESTION_DE_TEMPS = 256,
        GESTION_AFFAIRE = 256,
        SUIVI_DE_CHANTIER = 512,
        SUIVI_CHANTIER = 512,
        FACTURATION = 1024,
        FACTURES = 1024,
        GESTION_DES_PLANNING = 2048,
        PLANNING = 2048,
        CRC = 4096,
        Liao = 8192,
        Bimestim = 16384
    }
}
