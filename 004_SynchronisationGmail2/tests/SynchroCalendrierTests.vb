Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Google.Apis.Calendar.v3.Data
Imports Newtonsoft.Json
Imports SynchronisationGmail2.Example

''' <summary>
''' S4 : la synchronisation du calendrier, démarrée par l'hôte de l'exemple (ModeCalendrier), sur le
''' remplaçant de SQL Server et le compte local du remplaçant Google ; S5 pour son journal.
''' </summary>
<Collection("Compte Google")>
Public Class SynchroCalendrierTests
    Inherits BaseSqlDeTest

#Region "Déclarations"
    Private Const m_str_Compte As String = "agenda.s4@gmail.com"
    Private ReadOnly m_str_Travail As String
    Private ReadOnly m_str_Messages As New List(Of String)
    Private ReadOnly m_dtmDemain As Date = Now.Date.AddDays(1)
    Private m_str_Journal As String
#End Region

#Region "Préparation"

    ''' <summary>
    ''' Le compte Google local, le dossier de travail avec client_secret.json, l'utilisateur et ses
    ''' options (catégorie "Chantier", ressource "agenda"), quatre rendez-vous demain : "Réunion"
    ''' (rappel 15 min), "Point chantier" (chaque semaine), "Congés" (catégorie filtrée) et
    ''' "Visite" (ressource filtrée).
    ''' </summary>
    Public Sub New()
        m_str_Travail = PreparerDossiersGoogle()
        Environment.SetEnvironmentVariable("TEMP", Dossier)
        Directory.CreateDirectory(Path.Combine(Dossier, "google", m_str_Compte))
        PoserJeton(m_str_Compte)

        Executer("INSERT INTO RENDEZVOUS_CATEGORIES (Libelle, Estprivee) VALUES ('Chantier', 0)")
        Executer("INSERT INTO RENDEZVOUS_CATEGORIES (Libelle, Estprivee) VALUES ('Congés', 1)")
        Dim intChantier = CInt(Executer("SELECT Id FROM RENDEZVOUS_CATEGORIES WHERE Libelle = 'Chantier'"))
        Dim intConges = CInt(Executer("SELECT Id FROM RENDEZVOUS_CATEGORIES WHERE Libelle = 'Congés'"))
        Executer("INSERT INTO UTILISATEURS (Login, TypeDroits, Mail, optionsSynchroCalendrierGmail) VALUES ('agenda', 1, @p0, @p1)",
                 m_str_Compte, "RangeDebut=1S;RangeFin=1M;Categories=" & intChantier & ";Ressources=agenda")

        Dim strSemaine = String.Format(Globalization.CultureInfo.InvariantCulture, "<RecurrenceInfo Start=""{0:MM/dd/yyyy HH:mm:ss}"" Type=""1"" WeekDays=""{1}"" Range=""0"" Periodicity=""1"" />", m_dtmDemain.AddHours(8), 1 << m_dtmDemain.DayOfWeek)
        Rdv("Réunion", 10, 0, 0, "agenda", Nothing, "<Reminders><Reminder TimeBeforeStart=""00:15:00"" /></Reminders>")
        Rdv("Point chantier", 8, intChantier, 1, "agenda", strSemaine, Nothing)
        Rdv("Congés", 12, intConges, 0, "agenda", Nothing, Nothing)
        Rdv("Visite", 15, 0, 0, "autre", Nothing, Nothing)
    End Sub

#End Region

#Region "Outils"

    ''' <summary>Un rendez-vous d'une heure demain à intHeure.</summary>
    Private Sub Rdv(ByVal strSujet As String, ByVal intHeure As Integer, ByVal intLabel As Integer, ByVal intType As Integer,
                    ByVal strRessource As String, ByVal strRecurrence As String, ByVal strRappel As String)
        Executer("INSERT INTO RENDEZVOUS (Sujet, Datedebut, Datefin, Label, Type, Ressource, Recurrence, Reminder, Journee, DateModif) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, 0, @p8)",
                 strSujet, m_dtmDemain.AddHours(intHeure), m_dtmDemain.AddHours(intHeure + 1), intLabel, intType, strRessource, strRecurrence, strRappel, #1/1/2026#)
    End Sub

    Private Function FichierEvenements() As String
        Return Path.Combine(Environment.GetEnvironmentVariable("GOOGLE_STUB_DIR"), m_str_Compte, "evenements.json")
    End Function

    ''' <summary>Les événements de l'agenda "Valnenia" du compte (Nothing s'il n'existe pas).</summary>
    Private Function Evenements() As List(Of [Event])
        Dim strAgendas = Path.Combine(Environment.GetEnvironmentVariable("GOOGLE_STUB_DIR"), m_str_Compte, "agendas.json")
        If Not File.Exists(strAgendas) Then Return Nothing
        Dim agenda = JsonConvert.DeserializeObject(Of List(Of Calendar))(File.ReadAllText(strAgendas)).Single(Function(c) c.Summary = "Valnenia")
        Return JsonConvert.DeserializeObject(Of Dictionary(Of String, List(Of [Event])))(File.ReadAllText(FichierEvenements))(agenda.Id)
    End Function

    ''' <summary>Modifie les événements du compte comme le ferait l'utilisateur dans Google Agenda.</summary>
    Private Sub ModifierEvenements(ByVal modification As Action(Of List(Of [Event])))
        Dim tous = JsonConvert.DeserializeObject(Of Dictionary(Of String, List(Of [Event])))(File.ReadAllText(FichierEvenements))
        modification(tous.Values.Single)
        File.WriteAllText(FichierEvenements, JsonConvert.SerializeObject(tous, New JsonSerializerSettings With {.NullValueHandling = NullValueHandling.Ignore}))
    End Sub

    ''' <summary>
    ''' L'hôte de l'exemple montre la fenêtre avec ces options ; à la fin de la synchronisation, lit
    ''' la couleur du libellé, le clique (S5 : journal écrit et ouvert) et ferme la fenêtre.
    ''' </summary>
    Private Function Synchroniser(ParamArray tblOptions() As String) As Color
        m_str_Messages.Clear()
        XtraMessageBox.Gestionnaire = Function(args)
                                          m_str_Messages.Add(args.Caption & " : " & args.Text)
                                          Return DialogResult.OK
                                      End Function
        Dim strRepertoire As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = m_str_Travail
            Dim hote = ModeCalendrier.Preparer("agenda", tblOptions, ChaineConnexion)
            Using hote.Fenetre
                hote.Fenetre.Show()
                Dim libelle = hote.Fenetre.Controls.Find("lblInfosActionContacts", True)(0)
                Dim dtmLimite = Now.AddSeconds(60)
                Do While libelle.ForeColor <> Color.DarkBlue AndAlso libelle.ForeColor <> Color.Red AndAlso Now < dtmLimite
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                Loop
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(libelle, {EventArgs.Empty})
                m_str_Journal = File.ReadAllText(Path.Combine(Path.GetTempPath(), "Log_Sync_Contacts.txt"))
                Return libelle.ForeColor
            End Using
        Finally
            Environment.CurrentDirectory = strRepertoire
            XtraMessageBox.Gestionnaire = Nothing
        End Try
    End Function

    ''' <summary>Les messages montrés, hors l'ouverture du journal (aucun programme ne l'ouvre ici).</summary>
    Private Function Erreurs() As IEnumerable(Of String)
        Return m_str_Messages.Where(Function(m) Not m.StartsWith("Ouvrir Journal"))
    End Function

#End Region

    ''' <summary>
    ''' Premier passage : l'agenda est créé avec les deux rendez-vous qui passent les filtres, la
    ''' série avec sa règle, et leurs liens. Passage suivant : le rendez-vous déplacé dans la base
    ''' l'est dans Google, l'événement renommé dans Google l'est dans la base, l'événement ajouté
    ''' dans Google devient un rendez-vous lié.
    ''' </summary>
    <Fact>
    Public Sub LePremierPassageCreeLAgendaPuisLeSuivantSynchroniseLesDeuxSens()
        Assert.Equal(Color.DarkBlue, Synchroniser())

        Assert.Empty(Erreurs)
        Dim lstEvenements = Evenements()
        Assert.Equal({"Point chantier", "Réunion"}, lstEvenements.Select(Function(e) e.Summary).OrderBy(Function(s) s))
        Dim reunion = lstEvenements.Single(Function(e) e.Summary = "Réunion")
        Assert.Equal(m_dtmDemain.AddHours(10), reunion.Start.DateTime.Value)
        Assert.Equal(15, reunion.Reminders.Overrides.Single.Minutes)
        Dim serie = lstEvenements.Single(Function(e) e.Summary = "Point chantier")
        Assert.Equal("RRULE:FREQ=WEEKLY;INTERVAL=1;BYDAY=" & m_dtmDemain.DayOfWeek.ToString.Substring(0, 2).ToUpperInvariant, serie.Recurrence.Single)
        Assert.Equal(2, CInt(Executer("SELECT COUNT(*) FROM SYNCHRO_GMAIL_CALENDAR WHERE Compte = @p0 AND Calendrier = 'Valnenia'", m_str_Compte)))
        Assert.Contains("Compte Gmail : " & m_str_Compte, m_str_Journal)
        Assert.Contains("=> AJOUT dans Gmail", m_str_Journal)

        Executer("UPDATE RENDEZVOUS SET Datedebut = @p0, Datefin = @p1, DateModif = @p2 WHERE Sujet = 'Réunion'", m_dtmDemain.AddHours(11), m_dtmDemain.AddHours(12), Now.AddMinutes(1))
        ModifierEvenements(Sub(lst)
                               Dim e = lst.Single(Function(x) x.Summary = "Point chantier")
                               e.Summary = "Point chantier (déplacé)"
                               e.Updated = Now
                               lst.Add(New [Event] With {.Id = "nouveau0001", .Summary = "Visite client", .Status = "confirmed", .Updated = Now,
                                       .Start = New EventDateTime With {.DateTime = m_dtmDemain.AddDays(1).AddHours(14)},
                                       .End = New EventDateTime With {.DateTime = m_dtmDemain.AddDays(1).AddHours(15)}})
                           End Sub)

        Assert.Equal(Color.DarkBlue, Synchroniser())

        Assert.Empty(Erreurs)
        Assert.Equal(m_dtmDemain.AddHours(11), Evenements.Single(Function(e) e.Summary = "Réunion").Start.DateTime.Value)
        Assert.Equal(1, CInt(Executer("SELECT COUNT(*) FROM RENDEZVOUS WHERE Sujet = 'Point chantier (déplacé)'")))
        Dim intNouveau = CInt(Executer("SELECT Id FROM RENDEZVOUS WHERE Sujet = 'Visite client'"))
        Assert.Equal(m_dtmDemain.AddDays(1).AddHours(14), CDate(Executer("SELECT Datedebut FROM RENDEZVOUS WHERE Id = @p0", intNouveau)))
        Assert.Equal("nouveau0001", Executer("SELECT IdGmail FROM SYNCHRO_GMAIL_CALENDAR WHERE IdRDV = @p0", intNouveau))
        Assert.Contains("=> MAJ dans Gmail", m_str_Journal)
        Assert.Contains("=> AJOUT dans Valnenia", m_str_Journal)
    End Sub

    ''' <summary>
    ''' Un événement disparu de Google : son rendez-vous est supprimé de la base, ou seulement
    ''' délié avec l'option "ne jamais supprimer dans Valnenia".
    ''' </summary>
    <Fact>
    Public Sub UnEvenementDisparuSupprimeLeRendezVousSaufAvecLOptionNeJamaisSupprimer()
        Synchroniser()
        ModifierEvenements(Sub(lst) lst.RemoveAll(Function(e) e.Summary = "Réunion"))

        Assert.Equal(Color.DarkBlue, Synchroniser())
        Assert.Equal(0, CInt(Executer("SELECT COUNT(*) FROM RENDEZVOUS WHERE Sujet = 'Réunion'")))

        ModifierEvenements(Sub(lst) lst.Clear())
        Assert.Equal(Color.DarkBlue, Synchroniser("JamaisSupprimer=1"))
        Dim intSerie = CInt(Executer("SELECT Id FROM RENDEZVOUS WHERE Sujet = 'Point chantier'"))
        Assert.Equal(0, CInt(Executer("SELECT COUNT(*) FROM SYNCHRO_GMAIL_CALENDAR WHERE IdRDV = @p0", intSerie)))
        Assert.Empty(Erreurs)
    End Sub

    ''' <summary>
    ''' Un rendez-vous supprimé de la base, puis un autre qu'un filtre de catégorie laisse désormais de
    ''' côté : leurs événements, qui portent leur Id Valnenia, sont supprimés de Google au lieu d'être
    ''' réimportés ; un événement créé dans Google est toujours importé.
    ''' </summary>
    <Fact>
    Public Sub UnRendezVousSupprimeOuFiltreDansLaBaseQuitteGoogle()
        Synchroniser()
        Executer("DELETE FROM RENDEZVOUS WHERE Sujet = 'Réunion'")
        ModifierEvenements(Sub(lst) lst.Add(New [Event] With {.Id = "nouveau0002", .Summary = "Visite client", .Status = "confirmed", .Updated = Now,
                                            .Start = New EventDateTime With {.DateTime = m_dtmDemain.AddHours(14)},
                                            .End = New EventDateTime With {.DateTime = m_dtmDemain.AddHours(15)}}))

        Assert.Equal(Color.DarkBlue, Synchroniser("RessourceDefaut=Moi"))
        Assert.Equal({"Point chantier", "Visite client"}, Evenements.Select(Function(e) e.Summary).OrderBy(Function(s) s))
        Assert.Equal(0, CInt(Executer("SELECT COUNT(*) FROM RENDEZVOUS WHERE Sujet = 'Réunion'")))
        Assert.Equal(1, CInt(Executer("SELECT COUNT(*) FROM RENDEZVOUS WHERE Sujet = 'Visite client'")))
        Assert.Contains("=> SUPPR dans Gmail", m_str_Journal)

        Dim intConges = CInt(Executer("SELECT Id FROM RENDEZVOUS_CATEGORIES WHERE Libelle = 'Congés'"))
        Assert.Equal(Color.DarkBlue, Synchroniser("RessourceDefaut=Moi", "Categories=" & intConges))
        Assert.Equal({"Congés", "Visite client"}, Evenements.Select(Function(e) e.Summary).OrderBy(Function(s) s))
        Assert.Equal(4, CInt(Executer("SELECT COUNT(*) FROM RENDEZVOUS")))
        Assert.Empty(Erreurs)
    End Sub

    ''' <summary>Un rendez-vous changé 2 h 00 min 02 s après la mise à jour de son événement est le plus récent : il part vers Google.</summary>
    <Fact>
    Public Sub UnRendezVousChangeDesHeuresApresSonEvenementGagne()
        Synchroniser()
        Dim dtmEvenement = Evenements.Single(Function(e) e.Summary = "Réunion").Updated.Value
        Executer("UPDATE RENDEZVOUS SET Datedebut = @p0, Datefin = @p1, DateModif = @p2 WHERE Sujet = 'Réunion'", m_dtmDemain.AddHours(16), m_dtmDemain.AddHours(17), dtmEvenement.Add(New TimeSpan(2, 0, 2)))

        Assert.Equal(Color.DarkBlue, Synchroniser())

        Assert.Equal(m_dtmDemain.AddHours(16), Evenements.Single(Function(e) e.Summary = "Réunion").Start.DateTime.Value)
        Assert.Equal(m_dtmDemain.AddHours(16), CDate(Executer("SELECT Datedebut FROM RENDEZVOUS WHERE Sujet = 'Réunion'")))
    End Sub

    ''' <summary>Sans client_secret.json la connexion échoue : libellé rouge, journal de l'erreur, rien de synchronisé.</summary>
    <Fact>
    Public Sub UneConnexionImpossibleLeDitEnRouge()
        File.Delete(Path.Combine(m_str_Travail, "client_secret.json"))

        Assert.Equal(Color.Red, Synchroniser())

        Assert.Contains("<!> ERREUR", m_str_Journal)
        Assert.Single(Erreurs, Function(m) m.StartsWith("InitialiserConnexionGmail"))
        Assert.Null(Evenements)
    End Sub

End Class
