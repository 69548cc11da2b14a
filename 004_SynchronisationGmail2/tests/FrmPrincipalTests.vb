Imports System.Configuration
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevComponents.DotNetBar
Imports Synchronisation_Gmail2

''' <summary>
''' S1 : la fenêtre principale, ses pages et le bouton de synchronisation des contacts.
''' </summary>
Public Class FrmPrincipalTests

#Region "Outils"

    ''' <summary>Les paramètres du programme (My.Settings de SynchronisationGmail2).</summary>
    Private Shared Function ParametresProgramme() As ApplicationSettingsBase
        ' The settings class is looked up by name in the program's assembly, and its shared
        ' Default instance is read through reflection. The ApplicationSettingsBase indexer can
        ' then read and write any setting by name.
        Dim typeSettings As Type = GetType(FrmPrincipal).Assembly.GetType("Synchronisation_Gmail2.My.MySettings")
        Return CType(typeSettings.GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
    End Function

    Private Shared Function Trouver(Of T As Control)(ByVal frm As Form, ByVal strNom As String) As T
        ' Controls.Find with True searches nested containers too. Indexing (0) throws when no
        ' control has that name, which fails the test.
        Return CType(frm.Controls.Find(strNom, True)(0), T)
    End Function

#End Region

    <Fact>
    Public Sub LesBoutonsDeLaBarreChangentDePage()
        Using frm As New FrmPrincipal
            frm.Show()
            Dim onglets = Trouver(Of XtraTabControl)(frm, "XtraTabControlMain")
            Dim barre = Trouver(Of BubbleBar)(frm, "BubbleBarGmail")
            ' Only the first tab of the bubble bar is used. Both page buttons are looked up by
            ' name in its Buttons collection.
            Dim boutons = barre.Tabs(0).Buttons

            ' The contacts page must be selected when the form first shows. The two clicks then
            ' switch to the calendar and back.
            Assert.Equal("XtraTabPageContact", onglets.SelectedTabPage.Name)
            boutons.First(Function(b) b.Name = "BubbleButton_Calendrier").PerformClick()
            Assert.Equal("XtraTabPageCalendrier", onglets.SelectedTabPage.Name)
            boutons.First(Function(b) b.Name = "BubbleButton_Contacts").PerformClick()
            Assert.Equal("XtraTabPageContact", onglets.SelectedTabPage.Name)
        End Using
    End Sub

    ''' <summary>
    ''' Le bouton ouvre la synchronisation Gmail avec les options des paramètres ; sans login puis
    ''' sans mot de passe, la fenêtre le dit et se ferme.
    ''' </summary>
    <Fact>
    Public Sub LeBoutonOuvreLaSynchroAvecLesOptionsEtRefuseLoginOuMotDePasseVide()
        Dim parametres = ParametresProgramme()
        Dim strMessages As New List(Of String)
        Dim optionsRecues As Synchronisation_Contact.sOptionsSynchroContactGmail = Nothing
        Dim frmSynchro As Synchronisation_Contact = Nothing

        ' The synchronisation form shows its message while it is still open, so the handler
        ' captures that form and its options at that moment. This runs on both clicks, so the
        ' values kept come from the second click.
        XtraMessageBox.Gestionnaire = Function(args)
                                          strMessages.Add(args.Text)
                                          frmSynchro = Application.OpenForms.OfType(Of Synchronisation_Contact).First
                                          optionsRecues = frmSynchro.mOptionsSynchroContactGmail
                                          Return DialogResult.OK
                                      End Function
        Try
            Using frm As New FrmPrincipal
                frm.Show()
                Dim bouton = Trouver(Of SimpleButton)(frm, "BtnSynchroContact")

                ' An empty login produces the first expected message. The second click has a login
                ' but an empty password, giving the second message.
                parametres("OptionsGmail_login") = ""
                bouton.PerformClick()

                parametres("OptionsGmail_login") = "compte.test@gmail.com"
                parametres("OptionsGmail_Password") = ""
                parametres("OptionsGmail_intCategorieValneniaASynchroniser") = 3
                bouton.PerformClick()
            End Using
        Finally
            XtraMessageBox.Gestionnaire = Nothing
            ' Reload discards the settings changed in memory above, so later tests see the stored
            ' values.
            parametres.Reload()
        End Try

        Assert.Equal({"Veuillez saisir votre login de connexion à Gmail dans vos options utilisateurs.",
                      "Veuillez saisir votre mot de passe de connexion à Gmail dans vos options utilisateurs."}, strMessages)
        Assert.Equal("compte.test@gmail.com", optionsRecues.login)
        Assert.Equal(3, optionsRecues.intCategorieValneniaASynchroniser)
        Assert.Equal(CInt(parametres("OptionsGmail_Delai_Minutes_Entre_Synchro")), optionsRecues.Delai_Minutes_Entre_Synchro)
        ' After its message, the captured form is hidden, and no Synchronisation_Contact is left
        ' in Application.OpenForms.
        Assert.False(frmSynchro.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of Synchronisation_Contact))
    End Sub

End Class
