''' <summary>
''' Exemple : une fenêtre qui porte le PanelAide. Le premier argument de la ligne de commande est le
''' nom du logiciel (par exemple CRC) ; chaque événement levé par un élément est écrit dans l'étiquette
''' du bas et sur la console.
''' </summary>
Public Module Programme

    Private WithEvents m_PanelAide As JaldaVan.PanelAide
    Private m_lbl_Evenement As Label

    <STAThread()>
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()

        Dim frmExemple As New Form With {.Text = "Exemple JaldaVan", .Size = New Size(820, 690)}
        m_PanelAide = New JaldaVan.PanelAide With {.Dock = DockStyle.Fill}
        m_lbl_Evenement = New Label With {.Dock = DockStyle.Bottom, .Height = 24, .Text = "Aucun événement"}

        If args.Length > 0 Then m_PanelAide.Logiciel = args(0)
        m_PanelAide.Afficher_Aide = True
        m_PanelAide.Afficher_Guide = True
        m_PanelAide.Demonstration = True

        frmExemple.Controls.Add(m_PanelAide)
        frmExemple.Controls.Add(m_lbl_Evenement)
        Application.Run(frmExemple)
    End Sub

    Private Sub Signaler(ByVal str_Evenement As String)
        m_lbl_Evenement.Text = "Evénement : " & str_Evenement
        Console.WriteLine(str_Evenement)
    End Sub

    Private Sub m_PanelAide_Ouvrir_Aide() Handles m_PanelAide.Ouvrir_Aide
        Signaler("Ouvrir_Aide")
    End Sub

    Private Sub m_PanelAide_Lancer_Guide() Handles m_PanelAide.Lancer_Guide
        Signaler("Lancer_Guide")
    End Sub

    Private Sub m_PanelAide_Lancer_Assistance(TypeAssistance As Integer) Handles m_PanelAide.Lancer_Assistance
        Signaler("Lancer_Assistance(" & TypeAssistance & ")")
    End Sub

    Private Sub m_PanelAide_Send_Mail() Handles m_PanelAide.Send_Mail
        Signaler("Send_Mail")
    End Sub

    Private Sub m_PanelAide_Check_Update() Handles m_PanelAide.Check_Update
        Signaler("Check_Update")
    End Sub

End Module
