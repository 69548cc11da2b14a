Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Text.RegularExpressions
Imports Synchronisation_Gmail2

' Les paramètres du programme (My.Settings) sont ceux de tout le processus : les tests passent l'un après l'autre.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base des tests qui ont besoin de la base Valnenia5 : chaque test a sa base neuve (créée depuis
''' src/Valnenia5.sql), servie par le remplaçant stubs/SqlServer sur un port libre, et
''' My.Settings.Valnenia5ConnectionString pointe dessus jusqu'à Dispose.
''' </summary>
Public MustInherit Class BaseSqlDeTest
    Implements IDisposable

#Region "Déclarations"
    Private Shared ReadOnly m_str_Modele As New Lazy(Of String)(AddressOf CreerModele)
    Private ReadOnly m_str_Fichier As String = Path.Combine(Path.GetTempPath(), "Valnenia5_" & Guid.NewGuid.ToString("N") & ".db")
    Private ReadOnly m_Serveur As Process
    Private ReadOnly m_str_ConnexionAvant As String
    ''' <summary>Le jeton enregistré du courtier Google (README) ; celui d'avant le test est remis à la fin.</summary>
    Private Shared ReadOnly m_str_Jeton As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".credentials/Valnenia.json/Google.Apis.Auth.OAuth2.Responses.TokenResponse-user")
    Private ReadOnly m_str_JetonAvant As String = If(File.Exists(m_str_Jeton), File.ReadAllText(m_str_Jeton), Nothing)

    ''' <summary>Le dossier temporaire de ce test, créé au début et effacé à la fin.</summary>
    Protected ReadOnly Property Dossier As String

    ''' <summary>La chaîne de connexion à la base de ce test (celle que My.Settings.Valnenia5ConnectionString rend).</summary>
    Protected ReadOnly Property ChaineConnexion As String
#End Region

#Region "Démarrage et arrêt"

    Protected Sub New()
        If Environment.GetEnvironmentVariable("TEMP") Is Nothing Then Environment.SetEnvironmentVariable("TEMP", Path.GetTempPath())
        Dossier = Path.Combine(Path.GetTempPath(), Me.GetType.Name & "_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Dossier)
        File.Copy(m_str_Modele.Value, m_str_Fichier)
        m_Serveur = Lancer(False, "0", m_str_Fichier)
        Dim strLigne As String = m_Serveur.StandardOutput.ReadLine()
        Dim m = Regex.Match(If(strLigne, ""), "127\.0\.0\.1:(\d+)")
        If Not m.Success Then Throw New InvalidOperationException("SqlServer n'a pas démarré : " & strLigne)
        ChaineConnexion = "Data Source=127.0.0.1," & m.Groups(1).Value & ";Initial Catalog=Valnenia5;User ID=sa;Password=x"
        m_str_ConnexionAvant = CStr(Parametres()("Valnenia5ConnectionString"))
        Parametres()("Valnenia5ConnectionString") = ChaineConnexion
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Parametres()("Valnenia5ConnectionString") = m_str_ConnexionAvant
        SqlConnection.ClearAllPools()
        Try
            m_Serveur.Kill()
            m_Serveur.WaitForExit(5000)
        Catch
        End Try
        m_Serveur.Dispose()
        Try
            If m_str_JetonAvant Is Nothing Then File.Delete(m_str_Jeton) Else File.WriteAllText(m_str_Jeton, m_str_JetonAvant)
        Catch
        End Try
        Try
            File.Delete(m_str_Fichier)
            Directory.Delete(Dossier, True)
        Catch
        End Try
    End Sub

#End Region

#Region "Outils"

    ''' <summary>Exécute une requête sur la base du test, ses valeurs @p0, @p1... en paramètres ; rend la première valeur lue.</summary>
    Protected Function Executer(ByVal strSql As String, ParamArray ByVal valeurs() As Object) As Object
        Using cnx As New SqlConnection(ChaineConnexion), cmd As New SqlCommand(strSql, cnx)
            For i As Integer = 0 To valeurs.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, If(valeurs(i), DBNull.Value))
            Next
            cnx.Open()
            Return cmd.ExecuteScalar
        End Using
    End Function

    ''' <summary>
    ''' Le dossier de travail "travail" avec le client_secret.json de la connexion Google, et le dossier
    ''' "google" des comptes locaux (GOOGLE_STUB_DIR), comme le README l'indique ; rend le dossier de travail.
    ''' </summary>
    Protected Function PreparerDossiersGoogle() As String
        Dim strTravail As String = Path.Combine(Dossier, "travail")
        Directory.CreateDirectory(strTravail)
        Environment.SetEnvironmentVariable("GOOGLE_STUB_DIR", Path.Combine(Dossier, "google"))
        File.WriteAllText(Path.Combine(strTravail, "client_secret.json"), "{""installed"":{""client_id"":""local.apps.googleusercontent.com"",""client_secret"":""local"",""auth_uri"":""https://accounts.google.com/o/oauth2/auth"",""token_uri"":""https://oauth2.googleapis.com/token"",""redirect_uris"":[""http://localhost""]}}")
        Return strTravail
    End Function

    ''' <summary>Le jeton enregistré du courtier Google pour ce login, comme le README l'indique.</summary>
    Protected Shared Sub PoserJeton(ByVal strLogin As String)
        Directory.CreateDirectory(Path.GetDirectoryName(m_str_Jeton))
        File.WriteAllText(m_str_Jeton, "{""access_token"":""" & strLogin & """,""token_type"":""Bearer"",""expires_in"":3153600000,""refresh_token"":""local"",""scope"":""https://www.googleapis.com/auth/contacts https://www.googleapis.com/auth/calendar"",""Issued"":""2026-01-01T00:00:00.000+00:00"",""IssuedUtc"":""2026-01-01T00:00:00.000Z""}")
    End Sub

    ''' <summary>Les paramètres du programme (My.Settings de SynchronisationGmail2).</summary>
    Protected Shared Function Parametres() As ApplicationSettingsBase
        Dim typeSettings As Type = GetType(FrmPrincipal).Assembly.GetType("Synchronisation_Gmail2.My.MySettings")
        Return CType(typeSettings.GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
    End Function

    ''' <summary>Une base vide, créée une fois par le mode --script du remplaçant ; chaque test en prend une copie.</summary>
    Private Shared Function CreerModele() As String
        Dim strFichier = Path.Combine(Path.GetTempPath(), "Valnenia5_modele_" & Guid.NewGuid.ToString("N") & ".db")
        Dim strScript = Path.Combine(Racine(), "004_SynchronisationGmail2", "src", "Valnenia5.sql")
        Using p = Lancer(True, "--script", strScript, strFichier)
            Dim strSortie = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("Valnenia5.sql : " & strSortie)
        End Using
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() File.Delete(strFichier)
        Return strFichier
    End Function

    ''' <summary>Lance stubs/SqlServer (construit dans la même configuration que ce projet de tests).</summary>
    Private Shared Function Lancer(ByVal blnErreurs As Boolean, ParamArray ByVal args() As String) As Process
        Dim strConfiguration = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)).Parent.Name
        Dim strExe = Path.Combine(Racine(), "stubs", "SqlServer", "bin", strConfiguration, "net48", "SqlServer.exe")
        Dim info As New ProcessStartInfo("mono", """" & strExe & """ " & String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = blnErreurs}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    ''' <summary>Le dossier du dépôt : le premier parent du dossier des tests qui contient stubs/SqlServer.</summary>
    Private Shared Function Racine() As String
        Dim dossier As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not Directory.Exists(Path.Combine(dossier.FullName, "stubs", "SqlServer"))
            dossier = dossier.Parent
        End While
        Return dossier.FullName
    End Function

#End Region

End Class
