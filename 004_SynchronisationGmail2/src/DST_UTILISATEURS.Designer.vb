Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DST_UTILISATEURS")>  _
Partial Public Class DST_UTILISATEURS
    Inherits Global.System.Data.DataSet
    
    Private tableUTILISATEURS As UTILISATEURSDataTable
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UTILISATEURS() As UTILISATEURSDataTable
        Get
            Return Me.tableUTILISATEURS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DST_UTILISATEURS = CType(MyBase.Clone,DST_UTILISATEURS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Friend Sub InitVars()
        Me.tableUTILISATEURS = CType(MyBase.Tables("UTILISATEURS"),UTILISATEURSDataTable)
        If (Not (Me.tableUTILISATEURS) Is Nothing) Then
            Me.tableUTILISATEURS.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DST_UTILISATEURS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DST_UTILISATEURS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableUTILISATEURS = New UTILISATEURSDataTable()
        MyBase.Tables.Add(Me.tableUTILISATEURS)
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Delegate Sub UTILISATEURSRowChangeEventHandler(ByVal sender As Object, ByVal e As UTILISATEURSRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable()>  _
    Partial Public Class UTILISATEURSDataTable
        Inherits Global.System.Data.TypedTableBase(Of UTILISATEURSRow)
        
        Private columnLogin As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnDateHeureCreation As Global.System.Data.DataColumn
        
        Private columnTypeDroits As Global.System.Data.DataColumn
        
        Private columnNom As Global.System.Data.DataColumn
        
        Private columnPrenom As Global.System.Data.DataColumn
        
        Private columnLoginImage As Global.System.Data.DataColumn
        
        Private columnInitiales As Global.System.Data.DataColumn
        
        Private columnTelephone As Global.System.Data.DataColumn
        
        Private columnNumeroPoste As Global.System.Data.DataColumn
        
        Private columnPortable As Global.System.Data.DataColumn
        
        Private columnMail As Global.System.Data.DataColumn
        
        Private columnPrixHeureHT As Global.System.Data.DataColumn
        
        Private columnService As Global.System.Data.DataColumn
        
        Private columnIdFonction As Global.System.Data.DataColumn
        
        Private columnDateEntree As Global.System.Data.DataColumn
        
        Private columnDesactive As Global.System.Data.DataColumn
        
        Private columnPrixRevient As Global.System.Data.DataColumn
        
        Private columnCouleur As Global.System.Data.DataColumn
        
        Private columnNomMachine As Global.System.Data.DataColumn
        
        Private columnServeur_POP As Global.System.Data.DataColumn
        
        Private columnServeur_SMTP As Global.System.Data.DataColumn
        
        Private columnLogin_Serveur_POP As Global.System.Data.DataColumn
        
        Private columnPassword_Serveur_POP As Global.System.Data.DataColumn
        
        Private columnBal_Outlook As Global.System.Data.DataColumn
        
        Private columnActiver_Synchro_Calendrier As Global.System.Data.DataColumn
        
        Private columnActiver_Synchro_Contact As Global.System.Data.DataColumn
        
        Private columnActiver_Alerte_Notes As Global.System.Data.DataColumn
        
        Private columnActiver_Alerte_Connexion As Global.System.Data.DataColumn
        
        Private columnActiver_Alerte_Messages As Global.System.Data.DataColumn
        
        Private columnActiver_Alerte_Activites As Global.System.Data.DataColumn
        
        Private columnActiver_Alerte_Libres As Global.System.Data.DataColumn
        
        Private columnAlerte_transparence As Global.System.Data.DataColumn
        
        Private columnAlerte_delai As Global.System.Data.DataColumn
        
        Private columnFermeture_Manuelle_Alerte_Notes As Global.System.Data.DataColumn
        
        Private columnFermeture_Manuelle_Alerte_Connexion As Global.System.Data.DataColumn
        
        Private columnFermeture_Manuelle_Alerte_Messages As Global.System.Data.DataColumn
        
        Private columnFermeture_Manuelle_Alerte_Activites As Global.System.Data.DataColumn
        
        Private columnFermeture_Manuelle_Alerte_Libres As Global.System.Data.DataColumn
        
        Private columnActiver_Synchro_Message As Global.System.Data.DataColumn
        
        Private columnTemps_Synchro_Message As Global.System.Data.DataColumn
        
        Private columnReprendre_Message_Original As Global.System.Data.DataColumn
        
        Private columnConfirmer_AR_Message As Global.System.Data.DataColumn
        
        Private columnoutlookMessagerieDefaut As Global.System.Data.DataColumn
        
        Private columnPortServeur As Global.System.Data.DataColumn
        
        Private columnPopssl As Global.System.Data.DataColumn
        
        Private columnGarderMessageServeur As Global.System.Data.DataColumn
        
        Private columnInsererSignatureMail As Global.System.Data.DataColumn
        
        Private columnSignatureMail As Global.System.Data.DataColumn
        
        Private columnEnteteMail As Global.System.Data.DataColumn
        
        Private columnInsererEnteteMail As Global.System.Data.DataColumn
        
        Private columnoptionsSynchroContactsGmail As Global.System.Data.DataColumn
        
        Private columnoptionsSynchroCalendrierGmail As Global.System.Data.DataColumn
        
        Private columnDroitsCalendrier As Global.System.Data.DataColumn
        
        Private columnOutlookDossiersSynchronisation As Global.System.Data.DataColumn
        
        Private columnOutlookSynchroniserContactsArchives As Global.System.Data.DataColumn
        
        Private columnOutlookAjouterContactsDansOutlook As Global.System.Data.DataColumn
        
        Private columnOutlookAjouterContactsDansValnenia As Global.System.Data.DataColumn
        
        Private columnOutlookSupprimerContactsDansOutlook As Global.System.Data.DataColumn
        
        Private columnOutlookDossierAjoutContact As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "UTILISATEURS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As UTILISATEURSRow
            Get
                Return CType(Me.Rows(index),UTILISATEURSRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event UTILISATEURSRowChanging As UTILISATEURSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event UTILISATEURSRowChanged As UTILISATEURSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event UTILISATEURSRowDeleting As UTILISATEURSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Event UTILISATEURSRowDeleted As UTILISATEURSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overloads Sub AddUTILISATEURSRow(ByVal row As UTILISATEURSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function FindByLogin(ByVal Login As String) As UTILISATEURSRow
            Return CType(Me.Rows.Find(New Object() {Login}),UTILISATEURSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UTILISATEURSDataTable = CType(MyBase.Clone,UTILISATEURSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UTILISATEURSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnLogin = MyBase.Columns("Login")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnDateHeureCreation = MyBase.Columns("DateHeureCreation")
            Me.columnTypeDroits = MyBase.Columns("TypeDroits")
            Me.columnNom = MyBase.Columns("Nom")
            Me.columnPrenom = MyBase.Columns("Prenom")
            Me.columnLoginImage = MyBase.Columns("LoginImage")
            Me.columnInitiales = MyBase.Columns("Initiales")
            Me.columnTelephone = MyBase.Columns("Telephone")
            Me.columnNumeroPoste = MyBase.Columns("NumeroPoste")
            Me.columnPortable = MyBase.Columns("Portable")
            Me.columnMail = MyBase.Columns("Mail")
            Me.columnPrixHeureHT = MyBase.Columns("PrixHeureHT")
            Me.columnService = MyBase.Columns("Service")
            Me.columnIdFonction = MyBase.Columns("IdFonction")
            Me.columnDateEntree = MyBase.Columns("DateEntree")
            Me.columnDesactive = MyBase.Columns("Desactive")
            Me.columnPrixRevient = MyBase.Columns("PrixRevient")
            Me.columnCouleur = MyBase.Columns("Couleur")
            Me.columnNomMachine = MyBase.Columns("NomMachine")
            Me.columnServeur_POP = MyBase.Columns("Serveur_POP")
            Me.columnServeur_SMTP = MyBase.Columns("Serveur_SMTP")
            Me.columnLogin_Serveur_POP = MyBase.Columns("Login_Serveur_POP")
            Me.columnPassword_Serveur_POP = MyBase.Columns("Password_Serveur_POP")
            Me.columnBal_Outlook = MyBase.Columns("Bal_Outlook")
            Me.columnActiver_Synchro_Calendrier = MyBase.Columns("Activer_Synchro_Calendrier")
            Me.columnActiver_Synchro_Contact = MyBase.Columns("Activer_Synchro_Contact")
            Me.columnActiver_Alerte_Notes = MyBase.Columns("Activer_Alerte_Notes")
            Me.columnActiver_Alerte_Connexion = MyBase.Columns("Activer_Alerte_Connexion")
            Me.columnActiver_Alerte_Messages = MyBase.Columns("Activer_Alerte_Messages")
            Me.columnActiver_Alerte_Activites = MyBase.Columns("Activer_Alerte_Activites")
            Me.columnActiver_Alerte_Libres = MyBase.Columns("Activer_Alerte_Libres")
            Me.columnAlerte_transparence = MyBase.Columns("Alerte_transparence")
            Me.columnAlerte_delai = MyBase.Columns("Alerte_delai")
            Me.columnFermeture_Manuelle_Alerte_Notes = MyBase.Columns("Fermeture_Manuelle_Alerte_Notes")
            Me.columnFermeture_Manuelle_Alerte_Connexion = MyBase.Columns("Fermeture_Manuelle_Alerte_Connexion")
            Me.columnFermeture_Manuelle_Alerte_Messages = MyBase.Columns("Fermeture_Manuelle_Alerte_Messages")
            Me.columnFermeture_Manuelle_Alerte_Activites = MyBase.Columns("Fermeture_Manuelle_Alerte_Activites")
            Me.columnFermeture_Manuelle_Alerte_Libres = MyBase.Columns("Fermeture_Manuelle_Alerte_Libres")
            Me.columnActiver_Synchro_Message = MyBase.Columns("Activer_Synchro_Message")
            Me.columnTemps_Synchro_Message = MyBase.Columns("Temps_Synchro_Message")
            Me.columnReprendre_Message_Original = MyBase.Columns("Reprendre_Message_Original")
            Me.columnConfirmer_AR_Message = MyBase.Columns("Confirmer_AR_Message")
            Me.columnoutlookMessagerieDefaut = MyBase.Columns("outlookMessagerieDefaut")
            Me.columnPortServeur = MyBase.Columns("PortServeur")
            Me.columnPopssl = MyBase.Columns("Popssl")
            Me.columnGarderMessageServeur = MyBase.Columns("GarderMessageServeur")
            Me.columnInsererSignatureMail = MyBase.Columns("InsererSignatureMail")
            Me.columnSignatureMail = MyBase.Columns("SignatureMail")
            Me.columnEnteteMail = MyBase.Columns("EnteteMail")
            Me.columnInsererEnteteMail = MyBase.Columns("InsererEnteteMail")
            Me.columnoptionsSynchroContactsGmail = MyBase.Columns("optionsSynchroContactsGmail")
            Me.columnoptionsSynchroCalendrierGmail = MyBase.Columns("optionsSynchroCalendrierGmail")
            Me.columnDroitsCalendrier = MyBase.Columns("DroitsCalendrier")
            Me.columnOutlookDossiersSynchronisation = MyBase.Columns("OutlookDossiersSynchronisation")
            Me.columnOutlookSynchroniserContactsArchives = MyBase.Columns("OutlookSynchroniserContactsArchives")
            Me.columnOutlookAjouterContactsDansOutlook = MyBase.Columns("OutlookAjouterContactsDansOutlook")
            Me.columnOutlookAjouterContactsDansValnenia = MyBase.Columns("OutlookAjouterContactsDansValnenia")
            Me.columnOutlookSupprimerContactsDansOutlook = MyBase.Columns("OutlookSupprimerContactsDansOutlook")
            Me.columnOutlookDossierAjoutContact = MyBase.Columns("OutlookDossierAjoutContact")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Private Sub InitClass()
            Me.columnLogin = New Global.System.Data.DataColumn("Login", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogin)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnDateHeureCreation = New Global.System.Data.DataColumn("DateHeureCreation", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateHeureCreation)
            Me.columnTypeDroits = New Global.System.Data.DataColumn("TypeDroits", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeDroits)
            Me.columnNom = New Global.System.Data.DataColumn("Nom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNom)
            Me.columnPrenom = New Global.System.Data.DataColumn("Prenom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrenom)
            Me.columnLoginImage = New Global.System.Data.DataColumn("LoginImage", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoginImage)
            Me.columnInitiales = New Global.System.Data.DataColumn("Initiales", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInitiales)
            Me.columnTelephone = New Global.System.Data.DataColumn("Telephone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTelephone)
            Me.columnNumeroPoste = New Global.System.Data.DataColumn("NumeroPoste", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumeroPoste)
            Me.columnPortable = New Global.System.Data.DataColumn("Portable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortable)
            Me.columnMail = New Global.System.Data.DataColumn("Mail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMail)
            Me.columnPrixHeureHT = New Global.System.Data.DataColumn("PrixHeureHT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixHeureHT)
            Me.columnService = New Global.System.Data.DataColumn("Service", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnService)
            Me.columnIdFonction = New Global.System.Data.DataColumn("IdFonction", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIdFonction)
            Me.columnDateEntree = New Global.System.Data.DataColumn("DateEntree", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateEntree)
            Me.columnDesactive = New Global.System.Data.DataColumn("Desactive", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDesactive)
            Me.columnPrixRevient = New Global.System.Data.DataColumn("PrixRevient", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrixRevient)
            Me.columnCouleur = New Global.System.Data.DataColumn("Couleur", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCouleur)
            Me.columnNomMachine = New Global.System.Data.DataColumn("NomMachine", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomMachine)
            Me.columnServeur_POP = New Global.System.Data.DataColumn("Serveur_POP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServeur_POP)
            Me.columnServeur_SMTP = New Global.System.Data.DataColumn("Serveur_SMTP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServeur_SMTP)
            Me.columnLogin_Serveur_POP = New Global.System.Data.DataColumn("Login_Serveur_POP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogin_Serveur_POP)
            Me.columnPassword_Serveur_POP = New Global.System.Data.DataColumn("Password_Serveur_POP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword_Serveur_POP)
            Me.columnBal_Outlook = New Global.System.Data.DataColumn("Bal_Outlook", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBal_Outlook)
            Me.columnActiver_Synchro_Calendrier = New Global.System.Data.DataColumn("Activer_Synchro_Calendrier", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Synchro_Calendrier)
            Me.columnActiver_Synchro_Contact = New Global.System.Data.DataColumn("Activer_Synchro_Contact", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Synchro_Contact)
            Me.columnActiver_Alerte_Notes = New Global.System.Data.DataColumn("Activer_Alerte_Notes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Alerte_Notes)
            Me.columnActiver_Alerte_Connexion = New Global.System.Data.DataColumn("Activer_Alerte_Connexion", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Alerte_Connexion)
            Me.columnActiver_Alerte_Messages = New Global.System.Data.DataColumn("Activer_Alerte_Messages", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Alerte_Messages)
            Me.columnActiver_Alerte_Activites = New Global.System.Data.DataColumn("Activer_Alerte_Activites", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Alerte_Activites)
            Me.columnActiver_Alerte_Libres = New Global.System.Data.DataColumn("Activer_Alerte_Libres", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Alerte_Libres)
            Me.columnAlerte_transparence = New Global.System.Data.DataColumn("Alerte_transparence", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlerte_transparence)
            Me.columnAlerte_delai = New Global.System.Data.DataColumn("Alerte_delai", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlerte_delai)
            Me.columnFermeture_Manuelle_Alerte_Notes = New Global.System.Data.DataColumn("Fermeture_Manuelle_Alerte_Notes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFermeture_Manuelle_Alerte_Notes)
            Me.columnFermeture_Manuelle_Alerte_Connexion = New Global.System.Data.DataColumn("Fermeture_Manuelle_Alerte_Connexion", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFermeture_Manuelle_Alerte_Connexion)
            Me.columnFermeture_Manuelle_Alerte_Messages = New Global.System.Data.DataColumn("Fermeture_Manuelle_Alerte_Messages", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFermeture_Manuelle_Alerte_Messages)
            Me.columnFermeture_Manuelle_Alerte_Activites = New Global.System.Data.DataColumn("Fermeture_Manuelle_Alerte_Activites", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFermeture_Manuelle_Alerte_Activites)
            Me.columnFermeture_Manuelle_Alerte_Libres = New Global.System.Data.DataColumn("Fermeture_Manuelle_Alerte_Libres", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFermeture_Manuelle_Alerte_Libres)
            Me.columnActiver_Synchro_Message = New Global.System.Data.DataColumn("Activer_Synchro_Message", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiver_Synchro_Message)
            Me.columnTemps_Synchro_Message = New Global.System.Data.DataColumn("Temps_Synchro_Message", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTemps_Synchro_Message)
            Me.columnReprendre_Message_Original = New Global.System.Data.DataColumn("Reprendre_Message_Original", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReprendre_Message_Original)
            Me.columnConfirmer_AR_Message = New Global.System.Data.DataColumn("Confirmer_AR_Message", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfirmer_AR_Message)
            Me.columnoutlookMessagerieDefaut = New Global.System.Data.DataColumn("outlookMessagerieDefaut", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnoutlookMessagerieDefaut)
            Me.columnPortServeur = New Global.System.Data.DataColumn("PortServeur", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortServeur)
            Me.columnPopssl = New Global.System.Data.DataColumn("Popssl", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPopssl)
            Me.columnGarderMessageServeur = New Global.System.Data.DataColumn("GarderMessageServeur", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGarderMessageServeur)
            Me.columnInsererSignatureMail = New Global.System.Data.DataColumn("InsererSignatureMail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsererSignatureMail)
            Me.columnSignatureMail = New Global.System.Data.DataColumn("SignatureMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSignatureMail)
            Me.columnEnteteMail = New Global.System.Data.DataColumn("EnteteMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnteteMail)
            Me.columnInsererEnteteMail = New Global.System.Data.DataColumn("InsererEnteteMail", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInsererEnteteMail)
            Me.columnoptionsSynchroContactsGmail = New Global.System.Data.DataColumn("optionsSynchroContactsGmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnoptionsSynchroContactsGmail)
            Me.columnoptionsSynchroCalendrierGmail = New Global.System.Data.DataColumn("optionsSynchroCalendrierGmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnoptionsSynchroCalendrierGmail)
            Me.columnDroitsCalendrier = New Global.System.Data.DataColumn("DroitsCalendrier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDroitsCalendrier)
            Me.columnOutlookDossiersSynchronisation = New Global.System.Data.DataColumn("OutlookDossiersSynchronisation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlookDossiersSynchronisation)
            Me.columnOutlookSynchroniserContactsArchives = New Global.System.Data.DataColumn("OutlookSynchroniserContactsArchives", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlookSynchroniserContactsArchives)
            Me.columnOutlookAjouterContactsDansOutlook = New Global.System.Data.DataColumn("OutlookAjouterContactsDansOutlook", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlookAjouterContactsDansOutlook)
            Me.columnOutlookAjouterContactsDansValnenia = New Global.System.Data.DataColumn("OutlookAjouterContactsDansValnenia", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlookAjouterContactsDansValnenia)
            Me.columnOutlookSupprimerContactsDansOutlook = New Global.System.Data.DataColumn("OutlookSupprimerContactsDansOutlook", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlookSupprimerContactsDansOutlook)
            Me.columnOutlookDossierAjoutContact = New Global.System.Data.DataColumn("OutlookDossierAjoutContact", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutlookDossierAjoutContact)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnLogin}, true))
            Me.columnLogin.AllowDBNull = false
            Me.columnLogin.Unique = true
            Me.columnTypeDroits.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Function NewUTILISATEURSRow() As UTILISATEURSRow
            Return CType(Me.NewRow,UTILISATEURSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UTILISATEURSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UTILISATEURSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.UTILISATEURSRowChangedEvent) Is Nothing) Then
                RaiseEvent UTILISATEURSRowChanged(Me, New UTILISATEURSRowChangeEvent(CType(e.Row,UTILISATEURSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.UTILISATEURSRowChangingEvent) Is Nothing) Then
                RaiseEvent UTILISATEURSRowChanging(Me, New UTILISATEURSRowChangeEvent(CType(e.Row,UTILISATEURSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.UTILISATEURSRowDeletedEvent) Is Nothing) Then
                RaiseEvent UTILISATEURSRowDeleted(Me, New UTILISATEURSRowChangeEvent(CType(e.Row,UTILISATEURSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.UTILISATEURSRowDeletingEvent) Is Nothing) Then
                RaiseEvent UTILISATEURSRowDeleting(Me, New UTILISATEURSRowChangeEvent(CType(e.Row,UTILISATEURSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub RemoveUTILISATEURSRow(ByVal row As UTILISATEURSRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class UTILISATEURSRow
        Inherits Global.System.Data.DataRow
        
        Private tableUTILISATEURS As UTILISATEURSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableUTILISATEURS = CType(Me.Table,UTILISATEURSDataTable)
        End Sub
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
    Public Class UTILISATEURSRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As UTILISATEURSRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Sub New(ByVal row As UTILISATEURSRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Row() As UTILISATEURSRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
