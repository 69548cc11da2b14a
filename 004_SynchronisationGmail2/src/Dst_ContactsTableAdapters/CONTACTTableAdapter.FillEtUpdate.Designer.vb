Option Strict Off
Option Explicit On

Namespace Dst_ContactsTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Partial Public Class CONTACTTableAdapter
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
            Me._commandCollection(0).CommandText = "SELECT IdContact, CodeContact, Nom, Prenom, Titre, Societe, Affiche_Comme, PageW"& _ 
                "eb, Adresse_IM, Image, Notes, Chiffre_Affaire, SIREN, SIRET, NumTVA, Fonction, S"& _ 
                "ervice, Bureau, Poste, Tel_Bureau, Tel_Bureau_2, Tel_Telecopie, Tel_Telecopie_2,"& _ 
                " Tel_Domicile, Tel_Domicile_2, Tel_Mobile, Tel_Mobile_2, Tel_Principal, TypeTel_"& _ 
                "1, TypeTel_2, TypeTel_3, TypeTel_4, TypeAdresse, TypeMail, Mail_1, Mail_2, Mail_"& _ 
                "3, Rue_Bureau, Rue_Domicile, Rue_Autre, CP_Bureau, CP_Autre, CP_Domicile, Ville_"& _ 
                "Bureau, Ville_Domicile, Ville_Autre, Type_AdressePostale, Dept_Bureau, Dept_Domi"& _ 
                "cile, Dept_Autre, Archive, DateModif, OutlookId, ModificationOutlook, Categories"& _ 
                ", NomDossierContact, ContactPrive, LoginCreateur, DateModifInfosContactspourSync"& _ 
                "hro, BlnImageModifeepourSynchro FROM dbo.CONTACT"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Dst_Contacts.CONTACTDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As Dst_Contacts.CONTACTDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As Dst_Contacts.CONTACTDataTable = New Dst_Contacts.CONTACTDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As Dst_Contacts.CONTACTDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As Dst_Contacts) As Integer
            Return Me.Adapter.Update(dataSet, "CONTACT")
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
        Public Overloads Overridable Function Update(ByVal CodeContact As String, ByVal Nom As String, ByVal Prenom As String, ByVal Titre As String, ByVal Societe As String, ByVal Affiche_Comme As String, ByVal PageWeb As String, ByVal Adresse_IM As String, ByVal Image() As Byte, ByVal Notes As String, ByVal Chiffre_Affaire As Global.System.Nullable(Of Decimal), ByVal SIREN As String, ByVal SIRET As String, ByVal NumTVA As String, ByVal Fonction As String, ByVal Service As String, ByVal Bureau As String, ByVal Poste As String, ByVal Tel_Bureau As String, ByVal Tel_Bureau_2 As String, ByVal Tel_Telecopie As String, ByVal Tel_Telecopie_2 As String, ByVal Tel_Domicile As String, ByVal Tel_Domicile_2 As String, ByVal Tel_Mobile As String, ByVal Tel_Mobile_2 As String, ByVal Tel_Principal As String, ByVal TypeTel_1 As Global.System.Nullable(Of Short), ByVal TypeTel_2 As Global.System.Nullable(Of Short), ByVal TypeTel_3 As Global.System.Nullable(Of Short), ByVal TypeTel_4 As Global.System.Nullable(Of Short), ByVal TypeAdresse As Global.System.Nullable(Of Short), ByVal TypeMail As Global.System.Nullable(Of Short), ByVal Mail_1 As String, ByVal Mail_2 As String, ByVal Mail_3 As String, ByVal Rue_Bureau As String, ByVal Rue_Domicile As String, ByVal Rue_Autre As String, ByVal CP_Bureau As String, ByVal CP_Autre As String, ByVal CP_Domicile As String, ByVal Ville_Bureau As String, ByVal Ville_Domicile As String, ByVal Ville_Autre As String, ByVal Type_AdressePostale As Global.System.Nullable(Of Short), ByVal Dept_Bureau As String, ByVal Dept_Domicile As String, ByVal Dept_Autre As String, ByVal Archive As Global.System.Nullable(Of Boolean), ByVal DateModif As Global.System.Nullable(Of Date), ByVal OutlookId As String, ByVal ModificationOutlook As Global.System.Nullable(Of Boolean), ByVal Categories As String, ByVal NomDossierContact As String, ByVal ContactPrive As Global.System.Nullable(Of Boolean), ByVal LoginCreateur As String, ByVal DateModifInfosContactspourSynchro As Global.System.Nullable(Of Date), ByVal BlnImageModifeepourSynchro As Global.System.Nullable(Of Boolean), ByVal Original_IdContact As Integer, ByVal Original_CodeContact As String, ByVal Original_Nom As String, ByVal Original_Prenom As String, ByVal Original_Titre As String, ByVal Original_Societe As String, ByVal Original_Affiche_Comme As String, ByVal Original_PageWeb As String, ByVal Original_Adresse_IM As String, ByVal Original_Chiffre_Affaire As Global.System.Nullable(Of Decimal), ByVal Original_SIREN As String, ByVal Original_SIRET As String, ByVal Original_NumTVA As String, ByVal Original_Fonction As String, ByVal Original_Service As String, ByVal Original_Bureau As String, ByVal Original_Poste As String, ByVal Original_Tel_Bureau As String, ByVal Original_Tel_Bureau_2 As String, ByVal Original_Tel_Telecopie As String, ByVal Original_Tel_Telecopie_2 As String, ByVal Original_Tel_Domicile As String, ByVal Original_Tel_Domicile_2 As String, ByVal Original_Tel_Mobile As String, ByVal Original_Tel_Mobile_2 As String, ByVal Original_Tel_Principal As String, ByVal Original_TypeTel_1 As Global.System.Nullable(Of Short), ByVal Original_TypeTel_2 As Global.System.Nullable(Of Short), ByVal Original_TypeTel_3 As Global.System.Nullable(Of Short), ByVal Original_TypeTel_4 As Global.System.Nullable(Of Short), ByVal Original_TypeAdresse As Global.System.Nullable(Of Short), ByVal Original_TypeMail As Global.System.Nullable(Of Short), ByVal Original_Mail_1 As String, ByVal Original_Mail_2 As String, ByVal Original_Mail_3 As String, ByVal Original_Rue_Bureau As String, ByVal Original_Rue_Domicile As String, ByVal Original_Rue_Autre As String, ByVal Original_CP_Bureau As String, ByVal Original_CP_Autre As String, ByVal Original_CP_Domicile As String, ByVal Original_Ville_Bureau As String, ByVal Original_Ville_Domicile As String, ByVal Original_Ville_Autre As String, ByVal Original_Type_AdressePostale As Global.System.Nullable(Of Short), ByVal Original_Dept_Bureau As String, ByVal Original_Dept_Domicile As String, ByVal Original_Dept_Autre As String, ByVal Original_Archive As Global.System.Nullable(Of Boolean), ByVal Original_DateModif As Global.System.Nullable(Of Date), ByVal Original_OutlookId As String, ByVal Original_ModificationOutlook As Global.System.Nullable(Of Boolean), ByVal Original_NomDossierContact As String, ByVal Original_ContactPrive As Global.System.Nullable(Of Boolean), ByVal Original_LoginCreateur As String, ByVal Original_DateModifInfosContactspourSynchro As Global.System.Nullable(Of Date), ByVal Original_BlnImageModifeepourSynchro As Global.System.Nullable(Of Boolean), ByVal IdContact As Integer) As Integer
            If (CodeContact Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(CodeContact,String)
            End If
            If (Nom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(Nom,String)
            End If
            If (Prenom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(2).Value = CType(Prenom,String)
            End If
            If (Titre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(Titre,String)
            End If
            If (Societe Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(4).Value = CType(Societe,String)
            End If
            If (Affiche_Comme Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(5).Value = CType(Affiche_Comme,String)
            End If
            If (PageWeb Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(6).Value = CType(PageWeb,String)
            End If
            If (Adresse_IM Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(7).Value = CType(Adresse_IM,String)
            End If
            If (Image Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(8).Value = CType(Image,Byte())
            End If
            If (Notes Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(9).Value = CType(Notes,String)
            End If
            If (Chiffre_Affaire.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Chiffre_Affaire.Value,Decimal)
            Else
            Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (SIREN Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(11).Value = CType(SIREN,String)
            End If
            If (SIRET Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(12).Value = CType(SIRET,String)
            End If
            If (NumTVA Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(13).Value = CType(NumTVA,String)
            End If
            If (Fonction Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(14).Value = CType(Fonction,String)
            End If
            If (Service Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(15).Value = CType(Service,String)
            End If
            If (Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(16).Value = CType(Bureau,String)
            End If
            If (Poste Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(17).Value = CType(Poste,String)
            End If
            If (Tel_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(18).Value = CType(Tel_Bureau,String)
            End If
            If (Tel_Bureau_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(19).Value = CType(Tel_Bureau_2,String)
            End If
            If (Tel_Telecopie Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(20).Value = CType(Tel_Telecopie,String)
            End If
            If (Tel_Telecopie_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(Tel_Telecopie_2,String)
            End If
            If (Tel_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(22).Value = CType(Tel_Domicile,String)
            End If
            If (Tel_Domicile_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(23).Value = CType(Tel_Domicile_2,String)
            End If
            If (Tel_Mobile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Tel_Mobile,String)
            End If
            If (Tel_Mobile_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Tel_Mobile_2,String)
            End If
            If (Tel_Principal Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Tel_Principal,String)
            End If
            If (TypeTel_1.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(27).Value = CType(TypeTel_1.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (TypeTel_2.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(28).Value = CType(TypeTel_2.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (TypeTel_3.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(29).Value = CType(TypeTel_3.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (TypeTel_4.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(TypeTel_4.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (TypeAdresse.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(TypeAdresse.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (TypeMail.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(32).Value = CType(TypeMail.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Mail_1 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Mail_1,String)
            End If
            If (Mail_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Mail_2,String)
            End If
            If (Mail_3 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Mail_3,String)
            End If
            If (Rue_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(Rue_Bureau,String)
            End If
            If (Rue_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Rue_Domicile,String)
            End If
            If (Rue_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Rue_Autre,String)
            End If
            If (CP_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(CP_Bureau,String)
            End If
            If (CP_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(CP_Autre,String)
            End If
            If (CP_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(41).Value = CType(CP_Domicile,String)
            End If
            If (Ville_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(42).Value = CType(Ville_Bureau,String)
            End If
            If (Ville_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Ville_Domicile,String)
            End If
            If (Ville_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(44).Value = CType(Ville_Autre,String)
            End If
            If (Type_AdressePostale.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Type_AdressePostale.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Dept_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(46).Value = CType(Dept_Bureau,String)
            End If
            If (Dept_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Dept_Domicile,String)
            End If
            If (Dept_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(48).Value = CType(Dept_Autre,String)
            End If
            If (Archive.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Archive.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (DateModif.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(50).Value = CType(DateModif.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (OutlookId Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(51).Value = CType(OutlookId,String)
            End If
            If (ModificationOutlook.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(52).Value = CType(ModificationOutlook.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Categories Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Categories,String)
            End If
            If (NomDossierContact Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(54).Value = CType(NomDossierContact,String)
            End If
            If (ContactPrive.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(ContactPrive.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (LoginCreateur Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(LoginCreateur,String)
            End If
            If (DateModifInfosContactspourSynchro.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(57).Value = CType(DateModifInfosContactspourSynchro.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (BlnImageModifeepourSynchro.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(BlnImageModifeepourSynchro.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(58).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_IdContact,Integer)
            If (Original_CodeContact Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_CodeContact,String)
            End If
            If (Original_Nom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_Nom,String)
            End If
            If (Original_Prenom Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_Prenom,String)
            End If
            If (Original_Titre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_Titre,String)
            End If
            If (Original_Societe Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_Societe,String)
            End If
            If (Original_Affiche_Comme Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_Affiche_Comme,String)
            End If
            If (Original_PageWeb Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_PageWeb,String)
            End If
            If (Original_Adresse_IM Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_Adresse_IM,String)
            End If
            If (Original_Chiffre_Affaire.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_Chiffre_Affaire.Value,Decimal)
            Else
            Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Original_SIREN Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_SIREN,String)
            End If
            If (Original_SIRET Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_SIRET,String)
            End If
            If (Original_NumTVA Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_NumTVA,String)
            End If
            If (Original_Fonction Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_Fonction,String)
            End If
            If (Original_Service Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_Service,String)
            End If
            If (Original_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_Bureau,String)
            End If
            If (Original_Poste Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_Poste,String)
            End If
            If (Original_Tel_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(93).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(93).Value = CType(Original_Tel_Bureau,String)
            End If
            If (Original_Tel_Bureau_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(95).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(94).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(Original_Tel_Bureau_2,String)
            End If
            If (Original_Tel_Telecopie Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(97).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(97).Value = CType(Original_Tel_Telecopie,String)
            End If
            If (Original_Tel_Telecopie_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(98).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(99).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(98).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(99).Value = CType(Original_Tel_Telecopie_2,String)
            End If
            If (Original_Tel_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(101).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(100).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(101).Value = CType(Original_Tel_Domicile,String)
            End If
            If (Original_Tel_Domicile_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(102).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(103).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(102).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(103).Value = CType(Original_Tel_Domicile_2,String)
            End If
            If (Original_Tel_Mobile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(104).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(105).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(104).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(105).Value = CType(Original_Tel_Mobile,String)
            End If
            If (Original_Tel_Mobile_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(107).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(106).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(107).Value = CType(Original_Tel_Mobile_2,String)
            End If
            If (Original_Tel_Principal Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(108).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(109).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(108).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(109).Value = CType(Original_Tel_Principal,String)
            End If
            If (Original_TypeTel_1.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(110).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(111).Value = CType(Original_TypeTel_1.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(110).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(111).Value = Global.System.DBNull.Value
            End If
            If (Original_TypeTel_2.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(112).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(113).Value = CType(Original_TypeTel_2.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(112).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(113).Value = Global.System.DBNull.Value
            End If
            If (Original_TypeTel_3.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(114).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(115).Value = CType(Original_TypeTel_3.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(114).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(115).Value = Global.System.DBNull.Value
            End If
            If (Original_TypeTel_4.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(116).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(117).Value = CType(Original_TypeTel_4.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(116).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(117).Value = Global.System.DBNull.Value
            End If
            If (Original_TypeAdresse.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(119).Value = CType(Original_TypeAdresse.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(118).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(119).Value = Global.System.DBNull.Value
            End If
            If (Original_TypeMail.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(121).Value = CType(Original_TypeMail.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(120).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(121).Value = Global.System.DBNull.Value
            End If
            If (Original_Mail_1 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(122).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(123).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(122).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(123).Value = CType(Original_Mail_1,String)
            End If
            If (Original_Mail_2 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(125).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(125).Value = CType(Original_Mail_2,String)
            End If
            If (Original_Mail_3 Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(127).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(Original_Mail_3,String)
            End If
            If (Original_Rue_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(128).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(129).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(128).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(129).Value = CType(Original_Rue_Bureau,String)
            End If
            If (Original_Rue_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(131).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(Original_Rue_Domicile,String)
            End If
            If (Original_Rue_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(133).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(133).Value = CType(Original_Rue_Autre,String)
            End If
            If (Original_CP_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(134).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(135).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(134).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(135).Value = CType(Original_CP_Bureau,String)
            End If
            If (Original_CP_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(136).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(137).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(136).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(137).Value = CType(Original_CP_Autre,String)
            End If
            If (Original_CP_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(138).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(139).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(138).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(139).Value = CType(Original_CP_Domicile,String)
            End If
            If (Original_Ville_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(140).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(141).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(140).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(141).Value = CType(Original_Ville_Bureau,String)
            End If
            If (Original_Ville_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(142).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(143).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(142).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(143).Value = CType(Original_Ville_Domicile,String)
            End If
            If (Original_Ville_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(145).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(144).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(145).Value = CType(Original_Ville_Autre,String)
            End If
            If (Original_Type_AdressePostale.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(147).Value = CType(Original_Type_AdressePostale.Value,Short)
            Else
            Me.Adapter.UpdateCommand.Parameters(146).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(147).Value = Global.System.DBNull.Value
            End If
            If (Original_Dept_Bureau Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(149).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(148).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(149).Value = CType(Original_Dept_Bureau,String)
            End If
            If (Original_Dept_Domicile Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(151).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(150).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(151).Value = CType(Original_Dept_Domicile,String)
            End If
            If (Original_Dept_Autre Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(153).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(152).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(153).Value = CType(Original_Dept_Autre,String)
            End If
            If (Original_Archive.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(155).Value = CType(Original_Archive.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(154).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(155).Value = Global.System.DBNull.Value
            End If
            If (Original_DateModif.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(157).Value = CType(Original_DateModif.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(156).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(157).Value = Global.System.DBNull.Value
            End If
            If (Original_OutlookId Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(159).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(158).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(159).Value = CType(Original_OutlookId,String)
            End If
            If (Original_ModificationOutlook.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(160).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(161).Value = CType(Original_ModificationOutlook.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(160).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(161).Value = Global.System.DBNull.Value
            End If
            If (Original_NomDossierContact Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(162).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(163).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(162).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(163).Value = CType(Original_NomDossierContact,String)
            End If
            If (Original_ContactPrive.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(164).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(165).Value = CType(Original_ContactPrive.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(164).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(165).Value = Global.System.DBNull.Value
            End If
            If (Original_LoginCreateur Is Nothing) Then
            Me.Adapter.UpdateCommand.Parameters(166).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(167).Value = Global.System.DBNull.Value
            Else
            Me.Adapter.UpdateCommand.Parameters(166).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(167).Value = CType(Original_LoginCreateur,String)
            End If
            If (Original_DateModifInfosContactspourSynchro.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(168).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(169).Value = CType(Original_DateModifInfosContactspourSynchro.Value,Date)
            Else
            Me.Adapter.UpdateCommand.Parameters(168).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(169).Value = Global.System.DBNull.Value
            End If
            If (Original_BlnImageModifeepourSynchro.HasValue = true) Then
            Me.Adapter.UpdateCommand.Parameters(170).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(171).Value = CType(Original_BlnImageModifeepourSynchro.Value,Boolean)
            Else
            Me.Adapter.UpdateCommand.Parameters(170).Value = CType(1,Object)
            Me.Adapter.UpdateCommand.Parameters(171).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(172).Value = CType(IdContact,Integer)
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
