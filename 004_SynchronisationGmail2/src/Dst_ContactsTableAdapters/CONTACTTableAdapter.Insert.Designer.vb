Namespace Dst_ContactsTableAdapters
    
    Partial Public Class CONTACTTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal CodeContact As String, ByVal Nom As String, ByVal Prenom As String, ByVal Titre As String, ByVal Societe As String, ByVal Affiche_Comme As String, ByVal PageWeb As String, ByVal Adresse_IM As String, ByVal Image() As Byte, ByVal Notes As String, ByVal Chiffre_Affaire As Global.System.Nullable(Of Decimal), ByVal SIREN As String, ByVal SIRET As String, ByVal NumTVA As String, ByVal Fonction As String, ByVal Service As String, ByVal Bureau As String, ByVal Poste As String, ByVal Tel_Bureau As String, ByVal Tel_Bureau_2 As String, ByVal Tel_Telecopie As String, ByVal Tel_Telecopie_2 As String, ByVal Tel_Domicile As String, ByVal Tel_Domicile_2 As String, ByVal Tel_Mobile As String, ByVal Tel_Mobile_2 As String, ByVal Tel_Principal As String, ByVal TypeTel_1 As Global.System.Nullable(Of Short), ByVal TypeTel_2 As Global.System.Nullable(Of Short), ByVal TypeTel_3 As Global.System.Nullable(Of Short), ByVal TypeTel_4 As Global.System.Nullable(Of Short), ByVal TypeAdresse As Global.System.Nullable(Of Short), ByVal TypeMail As Global.System.Nullable(Of Short), ByVal Mail_1 As String, ByVal Mail_2 As String, ByVal Mail_3 As String, ByVal Rue_Bureau As String, ByVal Rue_Domicile As String, ByVal Rue_Autre As String, ByVal CP_Bureau As String, ByVal CP_Autre As String, ByVal CP_Domicile As String, ByVal Ville_Bureau As String, ByVal Ville_Domicile As String, ByVal Ville_Autre As String, ByVal Type_AdressePostale As Global.System.Nullable(Of Short), ByVal Dept_Bureau As String, ByVal Dept_Domicile As String, ByVal Dept_Autre As String, ByVal Archive As Global.System.Nullable(Of Boolean), ByVal DateModif As Global.System.Nullable(Of Date), ByVal OutlookId As String, ByVal ModificationOutlook As Global.System.Nullable(Of Boolean), ByVal Categories As String, ByVal NomDossierContact As String, ByVal ContactPrive As Global.System.Nullable(Of Boolean), ByVal LoginCreateur As String, ByVal DateModifInfosContactspourSynchro As Global.System.Nullable(Of Date), ByVal BlnImageModifeepourSynchro As Global.System.Nullable(Of Boolean)) As Integer
            If (CodeContact Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(0).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(CodeContact,String)
            End If
            If (Nom Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(Nom,String)
            End If
            If (Prenom Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(Prenom,String)
            End If
            If (Titre Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(Titre,String)
            End If
            If (Societe Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(Societe,String)
            End If
            If (Affiche_Comme Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(Affiche_Comme,String)
            End If
            If (PageWeb Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(PageWeb,String)
            End If
            If (Adresse_IM Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(Adresse_IM,String)
            End If
            If (Image Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(Image,Byte())
            End If
            If (Notes Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(Notes,String)
            End If
            If (Chiffre_Affaire.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Chiffre_Affaire.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (SIREN Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(SIREN,String)
            End If
            If (SIRET Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(SIRET,String)
            End If
            If (NumTVA Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(NumTVA,String)
            End If
            If (Fonction Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(Fonction,String)
            End If
            If (Service Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(Service,String)
            End If
            If (Bureau Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(Bureau,String)
            End If
            If (Poste Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(Poste,String)
            End If
            If (Tel_Bureau Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(Tel_Bureau,String)
            End If
            If (Tel_Bureau_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(Tel_Bureau_2,String)
            End If
            If (Tel_Telecopie Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(Tel_Telecopie,String)
            End If
            If (Tel_Telecopie_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(Tel_Telecopie_2,String)
            End If
            If (Tel_Domicile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(Tel_Domicile,String)
            End If
            If (Tel_Domicile_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(Tel_Domicile_2,String)
            End If
            If (Tel_Mobile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Tel_Mobile,String)
            End If
            If (Tel_Mobile_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Tel_Mobile_2,String)
            End If
            If (Tel_Principal Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Tel_Principal,String)
            End If
            If (TypeTel_1.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(TypeTel_1.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (TypeTel_2.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(TypeTel_2.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (TypeTel_3.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(TypeTel_3.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (TypeTel_4.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(TypeTel_4.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (TypeAdresse.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(TypeAdresse.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (TypeMail.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(TypeMail.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Mail_1 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Mail_1,String)
            End If
            If (Mail_2 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(Mail_2,String)
            End If
            If (Mail_3 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(Mail_3,String)
            End If
            If (Rue_Bureau Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(Rue_Bureau,String)
            End If
            If (Rue_Domicile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(Rue_Domicile,String)
            End If
            If (Rue_Autre Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(38).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(38).Value = CType(Rue_Autre,String)
            End If
            If (CP_Bureau Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(39).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(39).Value = CType(CP_Bureau,String)
            End If
            If (CP_Autre Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(40).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(40).Value = CType(CP_Autre,String)
            End If
            If (CP_Domicile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(41).Value = CType(CP_Domicile,String)
            End If
            If (Ville_Bureau Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(42).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(42).Value = CType(Ville_Bureau,String)
            End If
            If (Ville_Domicile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(Ville_Domicile,String)
            End If
            If (Ville_Autre Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(Ville_Autre,String)
            End If
            If (Type_AdressePostale.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(Type_AdressePostale.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Dept_Bureau Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(Dept_Bureau,String)
            End If
            If (Dept_Domicile Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(Dept_Domicile,String)
            End If
            If (Dept_Autre Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(Dept_Autre,String)
            End If
            If (Archive.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(Archive.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (DateModif.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(DateModif.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (OutlookId Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(OutlookId,String)
            End If
            If (ModificationOutlook.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(ModificationOutlook.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (Categories Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(Categories,String)
            End If
            If (NomDossierContact Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(NomDossierContact,String)
            End If
            If (ContactPrive.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(ContactPrive.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (LoginCreateur Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(LoginCreateur,String)
            End If
            If (DateModifInfosContactspourSynchro.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(57).Value = CType(DateModifInfosContactspourSynchro.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (BlnImageModifeepourSynchro.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(58).Value = CType(BlnImageModifeepourSynchro.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(58).Value = Global.System.DBNull.Value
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
