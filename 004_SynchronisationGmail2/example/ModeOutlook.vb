''' <summary>
''' La part de l'hôte pour la synchronisation des contacts Outlook : lire la ligne UTILISATEURS de
''' l'utilisateur, en remplir les options de la fenêtre, puis la montrer.
''' </summary>
Public Module ModeOutlook

#Region "Démarrage"

    ''' <summary>Ouvre la synchronisation des contacts Outlook pour ce login.</summary>
    Public Sub Executer(ByVal strLogin As String, ByVal strConnexion As String)
        Dim frmSynchro As Synchronisation_Contact = Preparer(strLogin, strConnexion)
        If frmSynchro Is Nothing Then Exit Sub
        Using frmSynchro
            frmSynchro.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' La fenêtre en mode Outlook, remplie depuis la ligne UTILISATEURS du login ; Nothing si
    ''' l'utilisateur n'existe pas.
    ''' </summary>
    Public Function Preparer(ByVal strLogin As String, ByVal strConnexion As String) As Synchronisation_Contact
        Dim frmSynchro As New Synchronisation_Contact("", Synchronisation_Contact.tModeSynchro.Outlook)
        ' Les adaptateurs du projet (contacts, catégories, utilisateurs) lisent cette chaîne
        frmSynchro.ConnexionSql = strConnexion

        Dim dstUtilisateurs As New DST_UTILISATEURS
        Dim taUtilisateurs As New DST_UTILISATEURSTableAdapters.UTILISATEURSTableAdapter
        taUtilisateurs.Fill(dstUtilisateurs.UTILISATEURS)

        Dim rowUtilisateur As DST_UTILISATEURS.UTILISATEURSRow = dstUtilisateurs.UTILISATEURS.FindByLogin(strLogin)
        If rowUtilisateur Is Nothing Then
            frmSynchro.Dispose()
            Console.Error.WriteLine("Utilisateur inconnu : " & strLogin)
            Return Nothing
        End If

        Dim cnxServeur As New SqlConnection(strConnexion)
        Dim mesInformations As New Synchronisation_Contact.InformationsSynchronisationOutlook
        With mesInformations
            .strUtilisateurEnCours = strLogin
            .sqlConnexion = cnxServeur
            .strDossierASynchroniser = Texte(rowUtilisateur, "OutlookDossiersSynchronisation")
            .strDossierAjoutContact = Texte(rowUtilisateur, "OutlookDossierAjoutContact")
            .blnSynchroniserContactsArchives = Oui(rowUtilisateur, "OutlookSynchroniserContactsArchives")
            .blnAjouterContactDansOutlook = Oui(rowUtilisateur, "OutlookAjouterContactsDansOutlook")
            .blnAjouterContactDansValnenia = Oui(rowUtilisateur, "OutlookAjouterContactsDansValnenia")
            .blnSupprimerContactOutlook = Oui(rowUtilisateur, "OutlookSupprimerContactsDansOutlook")
        End With

        frmSynchro.InformationsOutlook = mesInformations
        frmSynchro.InformationsServeur = cnxServeur
        ' La ligne n'a pas de droits propres aux contacts : la synchronisation des contacts activée
        ' pour l'utilisateur lui donne le droit d'en ajouter et d'en modifier.
        frmSynchro.PeutAjouterContact = Oui(rowUtilisateur, "Activer_Synchro_Contact")
        frmSynchro.PeutModifierContact = Oui(rowUtilisateur, "Activer_Synchro_Contact")
        Return frmSynchro
    End Function

#End Region

#Region "Lecture de la ligne"

    Private Function Texte(ByVal rowUtilisateur As DataRow, ByVal strColonne As String) As String
        If rowUtilisateur.IsNull(strColonne) Then Return ""
        Return CStr(rowUtilisateur(strColonne))
    End Function

    Private Function Oui(ByVal rowUtilisateur As DataRow, ByVal strColonne As String) As Boolean
        If rowUtilisateur.IsNull(strColonne) Then Return False
        Return CBool(rowUtilisateur(strColonne))
    End Function

#End Region

End Module
