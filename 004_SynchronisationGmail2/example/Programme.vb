''' <summary>
''' Exemple : la part de l'application hôte qui ouvre les fenêtres de synchronisation de
''' SynchronisationGmail2. Le premier argument choisit la fenêtre :
'''   outlook &lt;login&gt;   la synchronisation des contacts Outlook pour cet utilisateur (ModeOutlook).
'''   calendrier &lt;login&gt; [Cle=Valeur ...]   la synchronisation du calendrier Gmail (ModeCalendrier).
''' La base est celle de la chaîne de connexion "Valnenia5" du fichier de configuration.
''' </summary>
Public Module Programme

    <STAThread()>
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()

        Dim strConnexion As String = ConfigurationManager.ConnectionStrings("Valnenia5").ConnectionString
        Dim strMode As String = If(args.Length > 0, args(0).ToLowerInvariant, "")

        Select Case strMode
            Case "outlook"
                If args.Length < 2 Then
                    Usage()
                    Exit Sub
                End If
                ModeOutlook.Executer(args(1), strConnexion)

            Case "calendrier"
                If args.Length < 2 Then
                    Usage()
                    Exit Sub
                End If
                ModeCalendrier.Executer(args(1), args, strConnexion)

            Case Else
                Usage()
        End Select
    End Sub

    Private Sub Usage()
        Console.Error.WriteLine("Usage : SynchronisationGmail2.Example.exe outlook <login> | calendrier <login> [Cle=Valeur ...]")
    End Sub

End Module
