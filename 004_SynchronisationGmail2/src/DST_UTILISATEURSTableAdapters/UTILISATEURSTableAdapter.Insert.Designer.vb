Namespace DST_UTILISATEURSTableAdapters
    
    Partial Public Class UTILISATEURSTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal Login As String, ByVal Password As String, ByVal DateHeureCreation As Global.System.Nullable(Of Date), ByVal TypeDroits As Integer, ByVal Nom As String, ByVal Prenom As String, ByVal LoginImage() As Byte, ByVal Initiales As String, ByVal Telephone As String, ByVal NumeroPoste As String, ByVal Portable As String, ByVal Mail As String, ByVal PrixHeureHT As Global.System.Nullable(Of Decimal), ByVal Service As String, ByVal IdFonction As Global.System.Nullable(Of Integer), ByVal DateEntree As Global.System.Nullable(Of Date), ByVal Desactive As Global.System.Nullable(Of Boolean), ByVal PrixRevient As Global.System.Nullable(Of Decimal), ByVal Couleur As Global.System.Nullable(Of Integer), ByVal NomMachine As String, ByVal Serveur_POP As String, ByVal Serveur_SMTP As String, ByVal Login_Serveur_POP As String, ByVal Password_Serveur_POP As String, ByVal Bal_Outlook As String, ByVal Activer_Synchro_Calendrier As Global.System.Nullable(Of Boolean), ByVal Activer_Synchro_Contact As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Notes As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Connexion As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Messages As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Activites As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Libres As Global.System.Nullable(Of Boolean), ByVal Alerte_transparence As Global.System.Nullable(Of Integer), ByVal Alerte_delai As Global.System.Nullable(Of Integer), ByVal Fermeture_Manuelle_Alerte_Notes As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Connexion As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Messages As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Activites As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Libres As Global.System.Nullable(Of Boolean), ByVal Activer_Synchro_Message As Global.System.Nullable(Of Boolean), ByVal Temps_Synchro_Message As Global.System.Nullable(Of Integer), ByVal Reprendre_Message_Original As Global.System.Nullable(Of Boolean), ByVal Confirmer_AR_Message As Global.System.Nullable(Of Boolean), ByVal outlookMessagerieDefaut As Global.System.Nullable(Of Boolean), ByVal PortServeur As Global.System.Nullable(Of Integer), ByVal Popssl As Global.System.Nullable(Of Boolean), ByVal GarderMessageServeur As Global.System.Nullable(Of Boolean), ByVal InsererSignatureMail As Global.System.Nullable(Of Boolean), ByVal SignatureMail As String, ByVal EnteteMail As String, ByVal InsererEnteteMail As Global.System.Nullable(Of Boolean), ByVal optionsSynchroContactsGmail As String, ByVal optionsSynchroCalendrierGmail As String, ByVal DroitsCalendrier As String, ByVal OutlookDossiersSynchronisation As String, ByVal OutlookSynchroniserContactsArchives As Global.System.Nullable(Of Boolean), ByVal OutlookAjouterContactsDansOutlook As Global.System.Nullable(Of Boolean), ByVal OutlookAjouterContactsDansValnenia As Global.System.Nullable(Of Boolean), ByVal OutlookSupprimerContactsDansOutlook As Global.System.Nullable(Of Boolean), ByVal OutlookDossierAjoutContact As String) As Integer
            If (Login Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Login")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(Login, String)
            End If
            If (Password Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Password, String)
            End If
            If (DateHeureCreation.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(DateHeureCreation.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(TypeDroits,Integer)
            If (Nom Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Nom, String)
            End If
            If (Prenom Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Prenom, String)
            End If
            If (LoginImage Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(LoginImage,Byte())
            End If
            If (Initiales Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Initiales, String)
            End If
            If (Telephone Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Telephone, String)
            End If
            If (NumeroPoste Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(NumeroPoste, String)
            End If
            If (Portable Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Portable, String)
            End If
            If (Mail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(Mail, String)
            End If
            If (PrixHeureHT.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(PrixHeureHT.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Service Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(Service, String)
            End If
            If (IdFonction.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(IdFonction.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (DateEntree.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(DateEntree.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Desactive.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Desactive.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (PrixRevient.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(PrixRevient.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Couleur.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Couleur.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (NomMachine Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(NomMachine,String)
            End If
            If (Serveur_POP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Serveur_POP,String)
            End If
            If (Serveur_SMTP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Serveur_SMTP,String)
            End If
            If (Login_Serveur_POP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Login_Serveur_POP,String)
            End If
            If (Password_Serveur_POP Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Password_Serveur_POP,String)
            End If
            If (Bal_Outlook Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Bal_Outlook,String)
            End If
            If (Activer_Synchro_Calendrier.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Activer_Synchro_Calendrier.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Activer_Synchro_Contact.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Activer_Synchro_Contact.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Notes.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Activer_Alerte_Notes.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Connexion.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Activer_Alerte_Connexion.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Messages.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Activer_Alerte_Messages.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Activites.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(Activer_Alerte_Activites.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Libres.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(Activer_Alerte_Libres.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Alerte_transparence.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(Alerte_transparence.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Alerte_delai.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Alerte_delai.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Notes.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Fermeture_Manuelle_Alerte_Notes.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Connexion.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Fermeture_Manuelle_Alerte_Connexion.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Messages.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Fermeture_Manuelle_Alerte_Messages.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Activites.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(Fermeture_Manuelle_Alerte_Activites.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Libres.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(Fermeture_Manuelle_Alerte_Libres.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Activer_Synchro_Message.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(Activer_Synchro_Message.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Temps_Synchro_Message.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(Temps_Synchro_Message.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Reprendre_Message_Original.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(Reprendre_Message_Original.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Confirmer_AR_Message.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Confirmer_AR_Message.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (outlookMessagerieDefaut.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(outlookMessagerieDefaut.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (PortServeur.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(PortServeur.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Popssl.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Popssl.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (GarderMessageServeur.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(GarderMessageServeur.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (InsererSignatureMail.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(InsererSignatureMail.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (SignatureMail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(SignatureMail, String)
            End If
            If (EnteteMail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(EnteteMail, String)
            End If
            If (InsererEnteteMail.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(InsererEnteteMail.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (optionsSynchroContactsGmail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(optionsSynchroContactsGmail, String)
            End If
            If (optionsSynchroCalendrierGmail Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(optionsSynchroCalendrierGmail, String)
            End If
            If (DroitsCalendrier Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(DroitsCalendrier, String)
            End If
            If (OutlookDossiersSynchronisation Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(OutlookDossiersSynchronisation, String)
            End If
            If (OutlookSynchroniserContactsArchives.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(OutlookSynchroniserContactsArchives.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (OutlookAjouterContactsDansOutlook.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(OutlookAjouterContactsDansOutlook.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (OutlookAjouterContactsDansValnenia.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(OutlookAjouterContactsDansValnenia.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (OutlookSupprimerContactsDansOutlook.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(OutlookSupprimerContactsDansOutlook.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (OutlookDossierAjoutContact Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(59).Value = CType(OutlookDossierAjoutContact, String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
