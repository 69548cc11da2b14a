Option Strict Off
Option Explicit On

Namespace DST_UTILISATEURSTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class UTILISATEURSTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.Synchronisation_Gmail2.My.MySettings.Default.Valnenia5ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT Login, Password, DateHeureCreation, TypeDroits, Nom, Prenom, LoginImage, "& _ 
                "Initiales, Telephone, NumeroPoste, Portable, Mail, PrixHeureHT, Service, IdFonct"& _ 
                "ion, DateEntree, Desactive, PrixRevient, Couleur, NomMachine, Serveur_POP, Serve"& _ 
                "ur_SMTP, Login_Serveur_POP, Password_Serveur_POP, Bal_Outlook, Activer_Synchro_C"& _ 
                "alendrier, Activer_Synchro_Contact, Activer_Alerte_Notes, Activer_Alerte_Connexi"& _ 
                "on, Activer_Alerte_Messages, Activer_Alerte_Activites, Activer_Alerte_Libres, Al"& _ 
                "erte_transparence, Alerte_delai, Fermeture_Manuelle_Alerte_Notes, Fermeture_Manu"& _ 
                "elle_Alerte_Connexion, Fermeture_Manuelle_Alerte_Messages, Fermeture_Manuelle_Al"& _ 
                "erte_Activites, Fermeture_Manuelle_Alerte_Libres, Activer_Synchro_Message, Temps"& _ 
                "_Synchro_Message, Reprendre_Message_Original, Confirmer_AR_Message, outlookMessa"& _ 
                "gerieDefaut, PortServeur, Popssl, GarderMessageServeur, InsererSignatureMail, Si"& _ 
                "gnatureMail, EnteteMail, InsererEnteteMail, optionsSynchroContactsGmail, options"& _ 
                "SynchroCalendrierGmail, DroitsCalendrier, OutlookDossiersSynchronisation, Outloo"& _ 
                "kSynchroniserContactsArchives, OutlookAjouterContactsDansOutlook, OutlookAjouter"& _ 
                "ContactsDansValnenia, OutlookSupprimerContactsDansOutlook, OutlookDossierAjoutCo"& _ 
                "ntact FROM dbo.UTILISATEURS"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DST_UTILISATEURS.UTILISATEURSDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As DST_UTILISATEURS.UTILISATEURSDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As DST_UTILISATEURS.UTILISATEURSDataTable = New DST_UTILISATEURS.UTILISATEURSDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As DST_UTILISATEURS.UTILISATEURSDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As DST_UTILISATEURS) As Integer
            Return Me.Adapter.Update(dataSet, "UTILISATEURS")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Login As String, ByVal Password As String, ByVal DateHeureCreation As Global.System.Nullable(Of Date), ByVal TypeDroits As Integer, ByVal Nom As String, ByVal Prenom As String, ByVal LoginImage() As Byte, ByVal Initiales As String, ByVal Telephone As String, ByVal NumeroPoste As String, ByVal Portable As String, ByVal Mail As String, ByVal PrixHeureHT As Global.System.Nullable(Of Decimal), ByVal Service As String, ByVal IdFonction As Global.System.Nullable(Of Integer), ByVal DateEntree As Global.System.Nullable(Of Date), ByVal Desactive As Global.System.Nullable(Of Boolean), ByVal PrixRevient As Global.System.Nullable(Of Decimal), ByVal Couleur As Global.System.Nullable(Of Integer), ByVal NomMachine As String, ByVal Serveur_POP As String, ByVal Serveur_SMTP As String, ByVal Login_Serveur_POP As String, ByVal Password_Serveur_POP As String, ByVal Bal_Outlook As String, ByVal Activer_Synchro_Calendrier As Global.System.Nullable(Of Boolean), ByVal Activer_Synchro_Contact As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Notes As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Connexion As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Messages As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Activites As Global.System.Nullable(Of Boolean), ByVal Activer_Alerte_Libres As Global.System.Nullable(Of Boolean), ByVal Alerte_transparence As Global.System.Nullable(Of Integer), ByVal Alerte_delai As Global.System.Nullable(Of Integer), ByVal Fermeture_Manuelle_Alerte_Notes As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Connexion As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Messages As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Activites As Global.System.Nullable(Of Boolean), ByVal Fermeture_Manuelle_Alerte_Libres As Global.System.Nullable(Of Boolean), ByVal Activer_Synchro_Message As Global.System.Nullable(Of Boolean), ByVal Temps_Synchro_Message As Global.System.Nullable(Of Integer), ByVal Reprendre_Message_Original As Global.System.Nullable(Of Boolean), ByVal Confirmer_AR_Message As Global.System.Nullable(Of Boolean), ByVal outlookMessagerieDefaut As Global.System.Nullable(Of Boolean), ByVal PortServeur As Global.System.Nullable(Of Integer), ByVal Popssl As Global.System.Nullable(Of Boolean), ByVal GarderMessageServeur As Global.System.Nullable(Of Boolean), ByVal InsererSignatureMail As Global.System.Nullable(Of Boolean), ByVal SignatureMail As String, ByVal EnteteMail As String, ByVal InsererEnteteMail As Global.System.Nullable(Of Boolean), ByVal optionsSynchroContactsGmail As String, ByVal optionsSynchroCalendrierGmail As String, ByVal DroitsCalendrier As String, ByVal OutlookDossiersSynchronisation As String, ByVal OutlookSynchroniserContactsArchives As Global.System.Nullable(Of Boolean), ByVal OutlookAjouterContactsDansOutlook As Global.System.Nullable(Of Boolean), ByVal OutlookAjouterContactsDansValnenia As Global.System.Nullable(Of Boolean), ByVal OutlookSupprimerContactsDansOutlook As Global.System.Nullable(Of Boolean), ByVal OutlookDossierAjoutContact As String, ByVal Original_Login As String, ByVal Original_Password As String, ByVal Original_DateHeureCreation As Global.System.Nullable(Of Date), ByVal Original_TypeDroits As Integer, ByVal Original_Nom As String, ByVal Original_Prenom As String, ByVal Original_Initiales As String, ByVal Original_Telephone As String, ByVal Original_NumeroPoste As String, ByVal Original_Portable As String, ByVal Original_Mail As String, ByVal Original_PrixHeureHT As Global.System.Nullable(Of Decimal), ByVal Original_Service As String, ByVal Original_IdFonction As Global.System.Nullable(Of Integer), ByVal Original_DateEntree As Global.System.Nullable(Of Date), ByVal Original_Desactive As Global.System.Nullable(Of Boolean), ByVal Original_PrixRevient As Global.System.Nullable(Of Decimal), ByVal Original_Couleur As Global.System.Nullable(Of Integer), ByVal Original_NomMachine As String, ByVal Original_Serveur_POP As String, ByVal Original_Serveur_SMTP As String, ByVal Original_Login_Serveur_POP As String, ByVal Original_Password_Serveur_POP As String, ByVal Original_Bal_Outlook As String, ByVal Original_Activer_Synchro_Calendrier As Global.System.Nullable(Of Boolean), ByVal Original_Activer_Synchro_Contact As Global.System.Nullable(Of Boolean), ByVal Original_Activer_Alerte_Notes As Global.System.Nullable(Of Boolean), ByVal Original_Activer_Alerte_Connexion As Global.System.Nullable(Of Boolean), ByVal Original_Activer_Alerte_Messages As Global.System.Nullable(Of Boolean), ByVal Original_Activer_Alerte_Activites As Global.System.Nullable(Of Boolean), ByVal Original_Activer_Alerte_Libres As Global.System.Nullable(Of Boolean), ByVal Original_Alerte_transparence As Global.System.Nullable(Of Integer), ByVal Original_Alerte_delai As Global.System.Nullable(Of Integer), ByVal Original_Fermeture_Manuelle_Alerte_Notes As Global.System.Nullable(Of Boolean), ByVal Original_Fermeture_Manuelle_Alerte_Connexion As Global.System.Nullable(Of Boolean), ByVal Original_Fermeture_Manuelle_Alerte_Messages As Global.System.Nullable(Of Boolean), ByVal Original_Fermeture_Manuelle_Alerte_Activites As Global.System.Nullable(Of Boolean), ByVal Original_Fermeture_Manuelle_Alerte_Libres As Global.System.Nullable(Of Boolean), ByVal Original_Activer_Synchro_Message As Global.System.Nullable(Of Boolean), ByVal Original_Temps_Synchro_Message As Global.System.Nullable(Of Integer), ByVal Original_Reprendre_Message_Original As Global.System.Nullable(Of Boolean), ByVal Original_Confirmer_AR_Message As Global.System.Nullable(Of Boolean), ByVal Original_outlookMessagerieDefaut As Global.System.Nullable(Of Boolean), ByVal Original_PortServeur As Global.System.Nullable(Of Integer), ByVal Original_Popssl As Global.System.Nullable(Of Boolean), ByVal Original_GarderMessageServeur As Global.System.Nullable(Of Boolean), ByVal Original_InsererSignatureMail As Global.System.Nullable(Of Boolean), ByVal Original_InsererEnteteMail As Global.System.Nullable(Of Boolean), ByVal Original_OutlookSynchroniserContactsArchives As Global.System.Nullable(Of Boolean), ByVal Original_OutlookAjouterContactsDansOutlook As Global.System.Nullable(Of Boolean), ByVal Original_OutlookAjouterContactsDansValnenia As Global.System.Nullable(Of Boolean), ByVal Original_OutlookSupprimerContactsDansOutlook As Global.System.Nullable(Of Boolean)) As Integer
            If (Login Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Login")
            Else
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Login,String)
            End If
            If (Password Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Password,String)
            End If
            If (DateHeureCreation.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(DateHeureCreation.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(TypeDroits,Integer)
            If (Nom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Nom,String)
            End If
            If (Prenom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Prenom,String)
            End If
            If (LoginImage Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(LoginImage,Byte())
            End If
            If (Initiales Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Initiales,String)
            End If
            If (Telephone Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Telephone,String)
            End If
            If (NumeroPoste Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(NumeroPoste,String)
            End If
            If (Portable Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Portable,String)
            End If
            If (Mail Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(Mail,String)
            End If
            If (PrixHeureHT.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(PrixHeureHT.Value,Decimal)
            Else
            Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (Service Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(Service,String)
            End If
            If (IdFonction.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(IdFonction.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (DateEntree.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(DateEntree.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Desactive.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Desactive.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (PrixRevient.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(PrixRevient.Value,Decimal)
            Else
            Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Couleur.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Couleur.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (NomMachine Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(NomMachine,String)
            End If
            If (Serveur_POP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Serveur_POP,String)
            End If
            If (Serveur_SMTP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Serveur_SMTP,String)
            End If
            If (Login_Serveur_POP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Login_Serveur_POP,String)
            End If
            If (Password_Serveur_POP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Password_Serveur_POP,String)
            End If
            If (Bal_Outlook Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Bal_Outlook,String)
            End If
            If (Activer_Synchro_Calendrier.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Activer_Synchro_Calendrier.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Activer_Synchro_Contact.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Activer_Synchro_Contact.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Notes.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Activer_Alerte_Notes.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Connexion.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Activer_Alerte_Connexion.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Messages.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Activer_Alerte_Messages.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Activites.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Activer_Alerte_Activites.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Activer_Alerte_Libres.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Activer_Alerte_Libres.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Alerte_transparence.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(Alerte_transparence.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Alerte_delai.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Alerte_delai.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Notes.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Fermeture_Manuelle_Alerte_Notes.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Connexion.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Fermeture_Manuelle_Alerte_Connexion.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Messages.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Fermeture_Manuelle_Alerte_Messages.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Activites.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Fermeture_Manuelle_Alerte_Activites.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Fermeture_Manuelle_Alerte_Libres.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Fermeture_Manuelle_Alerte_Libres.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            End If
            If (Activer_Synchro_Message.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Activer_Synchro_Message.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Temps_Synchro_Message.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(Temps_Synchro_Message.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            End If
            If (Reprendre_Message_Original.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Reprendre_Message_Original.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Confirmer_AR_Message.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Confirmer_AR_Message.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (outlookMessagerieDefaut.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(outlookMessagerieDefaut.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (PortServeur.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(PortServeur.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (Popssl.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Popssl.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (GarderMessageServeur.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(GarderMessageServeur.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (InsererSignatureMail.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(InsererSignatureMail.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (SignatureMail Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(SignatureMail,String)
            End If
            If (EnteteMail Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(EnteteMail,String)
            End If
            If (InsererEnteteMail.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(InsererEnteteMail.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (optionsSynchroContactsGmail Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(optionsSynchroContactsGmail,String)
            End If
            If (optionsSynchroCalendrierGmail Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(optionsSynchroCalendrierGmail,String)
            End If
            If (DroitsCalendrier Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(DroitsCalendrier,String)
            End If
            If (OutlookDossiersSynchronisation Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(OutlookDossiersSynchronisation,String)
            End If
            If (OutlookSynchroniserContactsArchives.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(OutlookSynchroniserContactsArchives.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (OutlookAjouterContactsDansOutlook.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(OutlookAjouterContactsDansOutlook.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            If (OutlookAjouterContactsDansValnenia.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(OutlookAjouterContactsDansValnenia.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (OutlookSupprimerContactsDansOutlook.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(OutlookSupprimerContactsDansOutlook.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            If (OutlookDossierAjoutContact Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(OutlookDossierAjoutContact,String)
            End If
            If (Original_Login Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_Login")
            Else
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_Login,String)
            End If
            If (Original_Password Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_Password,String)
            End If
            If (Original_DateHeureCreation.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_DateHeureCreation.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_TypeDroits,Integer)
            If (Original_Nom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_Nom,String)
            End If
            If (Original_Prenom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_Prenom,String)
            End If
            If (Original_Initiales Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_Initiales,String)
            End If
            If (Original_Telephone Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_Telephone,String)
            End If
            If (Original_NumeroPoste Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_NumeroPoste,String)
            End If
            If (Original_Portable Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_Portable,String)
            End If
            If (Original_Mail Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Mail,String)
            End If
            If (Original_PrixHeureHT.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_PrixHeureHT.Value,Decimal)
            Else
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_Service Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_Service,String)
            End If
            If (Original_IdFonction.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_IdFonction.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (Original_DateEntree.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_DateEntree.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (Original_Desactive.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_Desactive.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_PrixRevient.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_PrixRevient.Value,Decimal)
            Else
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            If (Original_Couleur.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_Couleur.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            End If
            If (Original_NomMachine Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_NomMachine,String)
            End If
            If (Original_Serveur_POP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_Serveur_POP,String)
            End If
            If (Original_Serveur_SMTP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_Serveur_SMTP,String)
            End If
            If (Original_Login_Serveur_POP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_Login_Serveur_POP,String)
            End If
            If (Original_Password_Serveur_POP Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_Password_Serveur_POP,String)
            End If
            If (Original_Bal_Outlook Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_Bal_Outlook,String)
            End If
            If (Original_Activer_Synchro_Calendrier.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_Activer_Synchro_Calendrier.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            End If
            If (Original_Activer_Synchro_Contact.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_Activer_Synchro_Contact.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            End If
            If (Original_Activer_Alerte_Notes.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_Activer_Alerte_Notes.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_Activer_Alerte_Connexion.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_Activer_Alerte_Connexion.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (Original_Activer_Alerte_Messages.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_Activer_Alerte_Messages.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (Original_Activer_Alerte_Activites.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_Activer_Alerte_Activites.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Original_Activer_Alerte_Libres.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_Activer_Alerte_Libres.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (Original_Alerte_transparence.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_Alerte_transparence.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_Alerte_delai.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_Alerte_delai.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            End If
            If (Original_Fermeture_Manuelle_Alerte_Notes.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_Fermeture_Manuelle_Alerte_Notes.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            End If
            If (Original_Fermeture_Manuelle_Alerte_Connexion.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_Fermeture_Manuelle_Alerte_Connexion.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(127).Value = Global.System.DBNull.Value
            End If
            If (Original_Fermeture_Manuelle_Alerte_Messages.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(128).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_Fermeture_Manuelle_Alerte_Messages.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(128).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            End If
            If (Original_Fermeture_Manuelle_Alerte_Activites.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_Fermeture_Manuelle_Alerte_Activites.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(131).Value = Global.System.DBNull.Value
            End If
            If (Original_Fermeture_Manuelle_Alerte_Libres.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_Fermeture_Manuelle_Alerte_Libres.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            End If
            If (Original_Activer_Synchro_Message.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(134).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_Activer_Synchro_Message.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(134).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            End If
            If (Original_Temps_Synchro_Message.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(136).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_Temps_Synchro_Message.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(136).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(137).Value = Global.System.DBNull.Value
            End If
            If (Original_Reprendre_Message_Original.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(138).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_Reprendre_Message_Original.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(138).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            End If
            If (Original_Confirmer_AR_Message.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(140).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_Confirmer_AR_Message.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(140).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            End If
            If (Original_outlookMessagerieDefaut.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_outlookMessagerieDefaut.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(142).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            End If
            If (Original_PortServeur.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_PortServeur.Value,Integer)
            Else
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            End If
            If (Original_Popssl.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_Popssl.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            If (Original_GarderMessageServeur.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_GarderMessageServeur.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(149).Value = Global.System.DBNull.Value
            End If
            If (Original_InsererSignatureMail.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_InsererSignatureMail.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(151).Value = Global.System.DBNull.Value
            End If
            If (Original_InsererEnteteMail.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_InsererEnteteMail.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(153).Value = Global.System.DBNull.Value
            End If
            If (Original_OutlookSynchroniserContactsArchives.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_OutlookSynchroniserContactsArchives.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(155).Value = Global.System.DBNull.Value
            End If
            If (Original_OutlookAjouterContactsDansOutlook.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_OutlookAjouterContactsDansOutlook.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(157).Value = Global.System.DBNull.Value
            End If
            If (Original_OutlookAjouterContactsDansValnenia.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_OutlookAjouterContactsDansValnenia.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(159).Value = Global.System.DBNull.Value
            End If
            If (Original_OutlookSupprimerContactsDansOutlook.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(160).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_OutlookSupprimerContactsDansOutlook.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(160).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(161).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
    End Class
    
End Namespace
