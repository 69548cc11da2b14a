/*
 * Opens a help file at a numbered topic on behalf of a Windows Forms control, and reports any
 * failure in a DevExpress message box that is kept on top of other windows. A Help instance holds
 * the help file path. The constructor sets the path and Chemin_Aide can change it later.
 * Afficher_Aide reads the path on every call, checks that it is non-empty and exists on disk, then
 * passes the integer value of a TopicValnenia member to the help viewer as the topic id. A missing
 * file and any exception raised while showing help both end in MessageErreur, which callers can
 * also use directly. PositionActuelle stores a PositionsPossibles value for callers.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.IO;
using System.Windows.Forms;

namespace Help_Valnenia
{
	public class Help
	{
		/// <summary>
		/// Each member's integer value is sent to the help viewer as a decimal string topic id, so
		/// it must match a topic id inside the help file. Renumbering a member silently sends users
		/// to a different page. Values do not follow the name grouping: the Espace_Travail contact
		/// and module topics take 126–146, after the Pour_Aller_Plus_Loin block. A new topic
		/// therefore needs the next unused number, not a slot chosen by its name.
		/// </summary>
		public enum TopicValnenia
		{
			/// <summary>
			/// Afficher_Aide does not filter this member, so it is passed to the viewer as "-1"
			/// like any other value.
			/// </summary>
			Aucun = -1,
			Introduction = 1,
			IntroductionPrincipales_Fonctionnalites = 2,
			IntroductionModule_Courrier = 3,
			IntroductionModule_Situation = 4,
			IntroductionModule_Honoraire_Facturation = 5,
			IntroductionModule_Gestion_Temps = 6,
			IntroductionModule_CRC = 7,
			Demarrage_Valnenia = 8,
			Demarrage_Valnenia_Fenetre_Connexion = 9,
			Demarrage_Valnenia_Outil_Maintenance = 10,
			Espace_Travail = 11,
			Espace_Travail_Compte_Utilisateur = 12,
			Espace_Travail_Compte_Utilisateur_Modifier_MdP = 13,
			Espace_Travail_Compte_Utilisateur_Mail = 14,
			Espace_Travail_Compte_Utilisateur_Lien_Outlook = 15,
			Espace_Travail_Compte_Utilisateur_Droits_Utilisateurs = 16,
			Espace_Travail_Compte_Utilisateur_Droits_Calendriers = 17,
			Espace_Travail_Accueil_Valnenia = 18,
            Espace_Travail_Presentation_Espace_Travail = 19,
			Espace_Travail_Barre_Outils_Principale = 20,
			Espace_Travail_Barre_Outils_Principale_Barre_Acces_Rapide = 21,
			Espace_Travail_Barre_Outils_Principale_Menu_Principal = 22,
			Espace_Travail_Barre_Outils_Principale_Onglets_Categories = 23,
			Espace_Travail_Barre_Outils_Principale_Outils_Principaux = 24,
			Espace_Travail_Fenetre_Affaire = 25,
			Espace_Travail_Fenetre_Affaire_Affaire = 26,
			Espace_Travail_Fenetre_Affaire_Intervenants = 27,
			Espace_Travail_Fenetre_Affaire_Suivi = 28,
			Espace_Travail_Fenetre_Affaire_Suivi_Journal = 29,
			Espace_Travail_Fenetre_Affaire_Suivi_Calendrier = 30,
			Espace_Travail_Fenetre_Affaire_Suivi_Journal_Documents = 31,

			Espace_Travail_Fenetre_Affaire_Divers = 32,
			Espace_Travail_Fenetre_Affaire_Temps_Passe = 33,
			Espace_Travail_Fenetre_Affaire_CRC = 34,
			Espace_Travail_Fenetre_Affaire_Gestion_Honoraires = 35,
			Espace_Travail_Fenetre_Affaire_Gestion_Honoraires_Assistant = 36,
			Espace_Travail_Fenetre_Affaire_Facturation = 37,
			Espace_Travail_Fenetre_Affaire_Facturation_Assistant = 38,
			Espace_Travail_Fenetre_Affaire_Situation = 39,
			Espace_Travail_Fenetre_Affaire_Situation_Assistant = 40,
			Espace_Travail_Fenetre_Affaire_Situation_Avancement = 41,
			Espace_Travail_Fenetre_Affaire_Situation_Avenant = 42,
			Espace_Travail_Fenetre_Affaire_Situation_Penalites_Retenues = 43,
			Espace_Travail_Fenetre_Affaire_Situation_Sous_Traitant = 44,
			Espace_Travail_Fenetre_Affaire_Fichiers_Dossiers = 45,
			Generation = 46,
			Generation_Fenetre_Generation = 47,
			Generation_Editeur_Document = 48,
			Generation_Editeur_Document_Acces = 49,
			Generation_Editeur_Document_Creation_Suppression = 50,
			Generation_Editeur_Document_Modification = 51,
			Generation_Editeur_Document_Modification_Editer = 52,
			Generation_Editeur_Document_Modification_Concepteur = 53,
			Generation_Editeur_Document_Modification_Boite_Outils = 54,
			Generation_Editeur_Document_Modification_Explorateur_Modele = 55,
			Generation_Editeur_Document_Modification_Liste_Champs = 56,
			Generation_Editeur_Document_Modification_Balise_Tache = 57,
			Generation_Honoraires = 58,
			Generation_Factures = 59,
			Generation_Factures_Periodique = 60,
			Generation_Factures_Periodique_Simple = 61,
			Generation_Factures_Periodique_Situations_Precedents = 62,
			Generation_Factures_Cotraitant = 63,
			Generation_Factures_Lot = 64,
			Generation_Situations = 65,
			Generation_Situations_Bordereau_Entreprise = 66,
			Generation_Situations_Proposition_Paiement = 67,
			Generation_Situations_Certificat_Paiement = 68,
			Generation_Situations_Recapitulatif_General = 69,
			Generation_Situations_Avancement_Travaux = 70,
			Generation_Situations_Bilan_Financier = 71,
			Generation_Situations_Bordereau_Penalites = 72,
			Generation_Situations_Avenants = 73,
			Generation_Situations_Decompte_General_Definitif = 74,
			Generation_Rapport_Activite = 75,
			Generation_Rapport_Activite_General = 76,
			Generation_Rapport_Activite_Affaires = 77,
			Generation_Rapport_Activite_Utilisateurs = 78,
			Generation_Rapport_Activite_Taches_Utilisateurs = 79,
			Generation_Rapport_Activite_Taches = 80,
			Options_Generales_Valnenia = 81,
			Options_Generales_Valnenia_General = 82,
			Options_Generales_Valnenia_Calendrier = 83,
			Options_Generales_Valnenia_Correcteur_Orthographe = 84,
			Options_Generales_Valnenia_Notifications = 85,
			Options_Generales_Valnenia_Societe = 86,
			Options_Generales_Valnenia_Repertoires = 87,
			Options_Generales_Valnenia_Affaires = 88,
			Options_Generales_Valnenia_Colonnes_Supplementaires = 89,
			Options_Generales_Valnenia_Telecopie_FTP = 90,
			Options_Generales_Valnenia_Temps_Passe = 91,
			Options_Generales_Valnenia_MaJ = 92,
            Options_Generales_Valnenia_Divers = 93,
			Pour_Aller_Plus_Loin = 94,
			Pour_Aller_Plus_Loin_Alertes = 95,
			Pour_Aller_Plus_Loin_Licences = 96,
			Pour_Aller_Plus_Loin_Maintenance = 97,
			Pour_Aller_Plus_Loin_Maintenance_Creation_Bases = 98,
			Pour_Aller_Plus_Loin_Maintenance_Sauvegarde_Bases = 99,
			Pour_Aller_Plus_Loin_Maintenance_Restauration_Bases = 100,
			Pour_Aller_Plus_Loin_Maintenance_MaJ_Bases = 101,
			Pour_Aller_Plus_Loin_Lecteur_PDF = 102,
			Pour_Aller_Plus_Loin_Assistance_Ligne = 103,
			Pour_Aller_Plus_Loin_MaJ_Automatique = 104,
			Pour_Aller_Plus_Loin_Nous_Contacter = 105,
			Pour_Aller_Plus_Loin_Taches_Administrateur = 106,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Utilisateurs = 107,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Utilisateurs_Identite = 108,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Utilisateurs_Mail = 109,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Utilisateurs_Outlook = 110,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Utilisateurs_Droits = 111,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Utilisateurs_Calendrier = 112,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes = 113,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes_Artcles = 114,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes_Activites = 115,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes_Index_BTP = 116,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes_Listes = 117,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes_Phases = 118,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes_Tache_Temps_Passe = 119,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Listes_Taux_TVA = 120,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Codes = 121,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Codes_Code_Affaires = 122,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Gestion_Codes_Code_Facture = 123,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Verification_Affaires = 124,
			Pour_Aller_Plus_Loin_Taches_Administrateur_Rapport_Activites = 125,
			Espace_Travail_Fenetre_Contact = 126,
			Espace_Travail_Fenetre_Contact_Contact = 127,
			Espace_Travail_Fenetre_Contact_Interlocuteurs = 128,
			Espace_Travail_Fenetre_Contact_Suivi = 129,
			Espace_Travail_Fenetre_Contact_Suivi_Journal = 130,
			Espace_Travail_Fenetre_Contact_Suivi_Calendrier = 131,
			Espace_Travail_Fenetre_Contact_Suivi_Journal_Documents = 132,

			Espace_Travail_Fenetre_Contact_Divers = 133,
			Espace_Travail_Fenetre_Contact_Affaires = 134,
			Espace_Travail_Fenetre_Contact_Factures = 135,
			Espace_Travail_Fenetre_Contact_Fichiers_Dossiers = 136,
			Espace_Travail_Module_Courrier = 137,
			Espace_Travail_Module_CRC = 138,
			Espace_Travail_Module_CRC_Proprietes = 139,
			Espace_Travail_Module_CRC_Plans = 140,
			Espace_Travail_Module_CRC_Intervenants = 141,
			Espace_Travail_Module_CRC_Observations = 142,
			Espace_Travail_Module_CRC_Rapports = 143,
			Espace_Travail_Module_CRC_Options = 144,
			Espace_Travail_Module_CRC_Notes_Fin = 145,
			Espace_Travail_Module_CRC_Mes_Champs = 146,
		}

		/// <summary>
		/// Holds the help file path; Afficher_Aide reads it on each call, so changing Chemin_Aide
		/// redirects later calls without a new instance.
		/// </summary>
		private string m_str_Chemin_Aide;
        /// <summary>
        /// Starts as PositionsPossibles.Aucun, the enum's zero value, until a caller sets
        /// PositionActuelle.
        /// </summary>
        private PositionsPossibles m_PositionActuelle;
        public string Chemin_Aide
        {
            get
            {
                return m_str_Chemin_Aide;
            }
            // The setter accepts any string, including null or an empty path; the path is only
            // validated when help is displayed.
            set
            {
                m_str_Chemin_Aide = value;
            }
        }
        public PositionsPossibles PositionActuelle
        {
            get
            {
                return m_PositionActuelle;
            }
            set
            {
                m_PositionActuelle = value;
            }
        }

		/// <summary>
		/// Members take the implicit values 0 to 14, so Aucun is 0 here, unlike
		/// TopicValnenia.Aucun, which is -1; the two enums are unrelated.
		/// </summary>
		public enum PositionsPossibles
		{
			Aucun,
			DansElementsRecents,
			BoutonOuvrir,
			BoutonNouveau,
			BoutonBible,
			Guidedemarrage,
			AccueilInsert,
			AccueilGraphique,
			AccueilOrthographe,
			AccueilPassword,
			AccueilRaztime,
			AccueilViderReference,
			AccueilCalculermetre,
			AccueilNettoyertexte,
			AccueilViderImages
		}


		#region "Methode liées aux actions Utilisateurs"

		/// <summary>
		/// Stores the path exactly as given, with no existence check, so a wrong path surfaces only
		/// on the first Afficher_Aide call.
		/// </summary>
		public Help(string str_Chemin_Aide)
		{
			m_str_Chemin_Aide = str_Chemin_Aide;
		}

		/// <summary>
		/// Opens the help file on the page whose topic id equals the integer value of Id_Topic,
		/// using MonControl as the parent of the help window. It never throws to the caller: every
		/// failure becomes an error box.
		/// </summary>
		public void Afficher_Aide(Control MonControl, TopicValnenia Id_Topic)
		{
			try
			{
				// A null path fails the ordinal comparison with the empty string, then File.Exists
				// returns false for it. Null, empty and nonexistent paths all reach the "file not
				// found" message instead of the viewer. Example: Espace_Travail_Module_CRC_Options
				// is sent as the topic id string "144".
				if (!string.Equals(m_str_Chemin_Aide, "", StringComparison.Ordinal) && File.Exists(m_str_Chemin_Aide))
					System.Windows.Forms.Help.ShowHelp(MonControl, m_str_Chemin_Aide, HelpNavigator.TopicId, ((int)Id_Topic).ToString());
				else
					MessageErreur("Le fichier d'Aide est introuvable sur votre ordinateur.", "Aide", "Opération impossible", MessageBoxIcon.Hand);
			}
			catch (Exception ex)
			{
				// Records the exception in the Visual Basic runtime's error state before showing
				// it, then clears that state after the box closes. The error stays set only while
				// the message is displayed.
				ProjectData.SetProjectError(ex);
				MessageErreur(ex.Message, "Aide", "Afficher_Aide", MessageBoxIcon.Hand);
				ProjectData.ClearProjectError();
			}
		}
		/// <summary>
		/// Shows a single-button OK box whose text is a fixed French introduction, two line breaks
		/// and then str_Message. The caption combines str_Fenetre with str_Titre in square
		/// brackets. The icon defaults to Hand when the caller omits it.
		/// </summary>
		public void MessageErreur(string str_Message, string str_Fenetre, string str_Titre, MessageBoxIcon Type_Icone = MessageBoxIcon.Hand)
		{
			// The temporary form is never shown; it serves only as the box's owner, and the using
			// block disposes it once the modal box returns.
			using (Form frmTemp = new Form())
			{
				// Faire croire que la MSGBox appartient à la form frmTemp mais est en dehors de GESTION.
				frmTemp.TopMost = true;
				// Example: the missing-file case in Afficher_Aide produces the caption "Aide
				// [Opération impossible]", while an exception produces "Aide [Afficher_Aide]" with
				// the exception message after the introduction.
				DevExpress.XtraEditors.XtraMessageBox.Show(frmTemp, "Un problème a été rencontré, en voici un descriptif : \r\n\r\n" + str_Message, str_Fenetre + " [" + str_Titre + "]", MessageBoxButtons.OK, Type_Icone);
			}
		}
		#endregion
	}
}
