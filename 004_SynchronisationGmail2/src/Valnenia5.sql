-- Schéma de la base Valnenia5 que lit et écrit SynchronisationGmail2 (SQL Server, T-SQL) : les tables,
-- colonnes, types et clés d'identité qu'emploient les TableAdapters et le SQL des fenêtres.
-- Ici, par le remplaçant stubs/SqlServer : mono SqlServer.exe --script Valnenia5.sql <fichier-sqlite>

-- Contacts (Dst_Contacts.CONTACT)
CREATE TABLE [dbo].[CONTACT] (
    [IdContact] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodeContact] varchar(80) NULL,
    [Nom] varchar(255) NULL,
    [Prenom] varchar(255) NULL,
    [Titre] varchar(255) NULL,
    [Societe] varchar(255) NULL,
    [Affiche_Comme] varchar(255) NULL,
    [PageWeb] varchar(255) NULL,
    [Adresse_IM] varchar(50) NULL,
    [Image] image NULL,
    [Notes] text NULL,
    [Chiffre_Affaire] decimal(18, 2) NULL,
    [SIREN] varchar(11) NULL,
    [SIRET] varchar(17) NULL,
    [NumTVA] varchar(17) NULL,
    [Fonction] varchar(50) NULL,
    [Service] varchar(50) NULL,
    [Bureau] varchar(50) NULL,
    [Poste] varchar(50) NULL,
    [Tel_Bureau] varchar(25) NULL,
    [Tel_Bureau_2] varchar(25) NULL,
    [Tel_Telecopie] varchar(25) NULL,
    [Tel_Telecopie_2] varchar(25) NULL,
    [Tel_Domicile] varchar(25) NULL,
    [Tel_Domicile_2] varchar(25) NULL,
    [Tel_Mobile] varchar(25) NULL,
    [Tel_Mobile_2] varchar(25) NULL,
    [Tel_Principal] varchar(25) NULL,
    [TypeTel_1] smallint NULL,
    [TypeTel_2] smallint NULL,
    [TypeTel_3] smallint NULL,
    [TypeTel_4] smallint NULL,
    [TypeAdresse] smallint NULL,
    [TypeMail] smallint NULL,
    [Mail_1] varchar(255) NULL,
    [Mail_2] varchar(255) NULL,
    [Mail_3] varchar(255) NULL,
    [Rue_Bureau] varchar(255) NULL,
    [Rue_Domicile] varchar(255) NULL,
    [Rue_Autre] varchar(255) NULL,
    [CP_Bureau] varchar(8) NULL,
    [CP_Autre] varchar(8) NULL,
    [CP_Domicile] varchar(8) NULL,
    [Ville_Bureau] varchar(50) NULL,
    [Ville_Domicile] varchar(50) NULL,
    [Ville_Autre] varchar(50) NULL,
    [Type_AdressePostale] smallint NULL,
    [Dept_Bureau] varchar(50) NULL,
    [Dept_Domicile] varchar(50) NULL,
    [Dept_Autre] varchar(50) NULL,
    [Archive] bit NULL,
    [DateModif] datetime NULL,
    [OutlookId] varchar(255) NULL,
    [ModificationOutlook] bit NULL,
    [Categories] nvarchar(max) NULL,
    [NomDossierContact] varchar(255) NULL,
    [ContactPrive] bit NULL,
    [LoginCreateur] varchar(40) NULL,
    [DateModifInfosContactspourSynchro] datetime NULL,
    [BlnImageModifeepourSynchro] bit NULL
);
GO

-- Interlocuteurs d'un contact (Dst_Contacts.CONTACT_INTERLOCUTEUR)
CREATE TABLE [dbo].[CONTACT_INTERLOCUTEUR] (
    [IdInterlocuteur] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Libelle] nvarchar(255) NULL,
    [Commentaire] nvarchar(1000) NULL,
    [IdContact] int NOT NULL,
    [Telephone] varchar(25) NULL,
    [Mail] varchar(255) NULL,
    [TelMobile] varchar(25) NULL
);
GO

-- Catégories de contacts ; CONTACT.Categories les cite sous la forme "#Id#;" (Dst_Contacts.CONTACT_CATEGORIES)
CREATE TABLE [dbo].[CONTACT_CATEGORIES] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Libelle] varchar(255) NULL,
    [Couleur] int NULL
);
GO

-- Utilisateurs et leurs options de synchronisation (DST_UTILISATEURS.UTILISATEURS)
CREATE TABLE [dbo].[UTILISATEURS] (
    [Login] varchar(40) NOT NULL PRIMARY KEY,
    [Password] varchar(50) NULL,
    [DateHeureCreation] datetime NULL,
    [TypeDroits] int NOT NULL,
    [Nom] varchar(50) NULL,
    [Prenom] varchar(50) NULL,
    [LoginImage] image NULL,
    [Initiales] varchar(10) NULL,
    [Telephone] varchar(25) NULL,
    [NumeroPoste] varchar(25) NULL,
    [Portable] varchar(25) NULL,
    [Mail] varchar(255) NULL,
    [PrixHeureHT] money NULL,
    [Service] varchar(50) NULL,
    [IdFonction] int NULL,
    [DateEntree] datetime NULL,
    [Desactive] bit NULL,
    [PrixRevient] money NULL,
    [Couleur] int NULL,
    [NomMachine] varchar(50) NULL,
    [Serveur_POP] varchar(255) NULL,
    [Serveur_SMTP] varchar(255) NULL,
    [Login_Serveur_POP] varchar(255) NULL,
    [Password_Serveur_POP] varchar(255) NULL,
    [Bal_Outlook] varchar(255) NULL,
    [Activer_Synchro_Calendrier] bit NULL,
    [Activer_Synchro_Contact] bit NULL,
    [Activer_Alerte_Notes] bit NULL,
    [Activer_Alerte_Connexion] bit NULL,
    [Activer_Alerte_Messages] bit NULL,
    [Activer_Alerte_Activites] bit NULL,
    [Activer_Alerte_Libres] bit NULL,
    [Alerte_transparence] int NULL,
    [Alerte_delai] int NULL,
    [Fermeture_Manuelle_Alerte_Notes] bit NULL,
    [Fermeture_Manuelle_Alerte_Connexion] bit NULL,
    [Fermeture_Manuelle_Alerte_Messages] bit NULL,
    [Fermeture_Manuelle_Alerte_Activites] bit NULL,
    [Fermeture_Manuelle_Alerte_Libres] bit NULL,
    [Activer_Synchro_Message] bit NULL,
    [Temps_Synchro_Message] int NULL,
    [Reprendre_Message_Original] bit NULL,
    [Confirmer_AR_Message] bit NULL,
    [outlookMessagerieDefaut] bit NULL,
    [PortServeur] int NULL,
    [Popssl] bit NULL,
    [GarderMessageServeur] bit NULL,
    [InsererSignatureMail] bit NULL,
    [SignatureMail] nvarchar(max) NULL,
    [EnteteMail] nvarchar(max) NULL,
    [InsererEnteteMail] bit NULL,
    [optionsSynchroContactsGmail] nvarchar(max) NULL,
    [optionsSynchroCalendrierGmail] nvarchar(max) NULL,
    [DroitsCalendrier] nvarchar(max) NULL,
    [OutlookDossiersSynchronisation] nvarchar(max) NULL,
    [OutlookSynchroniserContactsArchives] bit NULL,
    [OutlookAjouterContactsDansOutlook] bit NULL,
    [OutlookAjouterContactsDansValnenia] bit NULL,
    [OutlookSupprimerContactsDansOutlook] bit NULL,
    [OutlookDossierAjoutContact] nvarchar(max) NULL
);
GO

-- Rendez-vous (Dst_RDV.RENDEZVOUS)
CREATE TABLE [dbo].[RENDEZVOUS] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Datedebut] datetime NULL,
    [Datefin] datetime NULL,
    [Description] nvarchar(max) NULL,
    [Status] int NULL,
    [Sujet] varchar(max) NULL,
    [Type] int NULL,
    [Journee] bit NULL,
    [Location] varchar(255) NULL,
    [Label] int NULL,
    [Reminder] text NULL,
    [Recurrence] text NULL,
    [Ressource] text NULL,
    [IdContact] int NULL,
    [NomContactExtra] varchar(255) NULL,
    [IdAffaire] int NULL,
    [Auteur] varchar(max) NULL,
    [Rdv_Outlook] bit NULL,
    [DateModif] datetime NULL
);
GO

-- Catégories (étiquettes) de rendez-vous (Dst_RDV.RENDEZVOUS_CATEGORIES)
CREATE TABLE [dbo].[RENDEZVOUS_CATEGORIES] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Libelle] varchar(255) NULL,
    [Estprivee] bit NULL
);
GO

-- Comptes Gmail synchronisés et date du dernier passage (Dst_Synchro_Gmail.SYNCHRO_GMAIL)
CREATE TABLE [dbo].[SYNCHRO_GMAIL] (
    [IdSynchro] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Compte] varchar(255) NULL,
    [LastmailUpdate] datetime NULL
);
GO

-- Lien rendez-vous / événement Google par compte et calendrier (SYNCHRO_GMAIL_CALENDAR._SYNCHRO_GMAIL_CALENDAR)
CREATE TABLE [dbo].[SYNCHRO_GMAIL_CALENDAR] (
    [Compte] varchar(255) NOT NULL,
    [IdRDV] int NOT NULL,
    [Calendrier] varchar(255) NOT NULL,
    [IdGmail] varchar(1024) NULL,
    CONSTRAINT [PK_SYNCHRO_GMAIL_CALENDAR] PRIMARY KEY CLUSTERED ([Compte], [IdRDV], [Calendrier])
);
GO
