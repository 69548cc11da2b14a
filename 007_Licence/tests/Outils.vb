Imports System.Reflection
Imports DevExpress.XtraEditors
Imports Microsoft.Win32

' Les tests partagent le dossier du programme, le registre et les fenêtres : ils passent l'un après l'autre.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base des tests : dossier du programme vidé de ses jetons et exécutables, registre de la licence effacé,
''' boîtes de message notées et répondues par la réponse prévue (par défaut le bouton par défaut).
''' </summary>
Public MustInherit Class BaseLicence
    Implements IDisposable

    Protected ReadOnly m_str_Dossier As String = Path.GetDirectoryName(GetType(Frm_Main).Assembly.Location)
    Protected ReadOnly m_Messages As New List(Of String)
    Protected ReadOnly m_Reponses As New Queue(Of DialogResult)

    Sub New()
        Nettoyer()
        XtraMessageBox.Gestionnaire = Function(a)
                                          m_Messages.Add(a.Text)
                                          If m_Reponses.Count > 0 Then Return m_Reponses.Dequeue()
                                          If a.Buttons = MessageBoxButtons.YesNo Then Return If(a.DefaultButton = MessageBoxDefaultButton.Button2, DialogResult.No, DialogResult.Yes)
                                          Return DialogResult.OK
                                      End Function
    End Sub

    Private Sub Nettoyer()
        For Each f In Directory.GetFiles(m_str_Dossier, "*.ejp").Concat(Directory.GetFiles(m_str_Dossier, "*.exe").Where(Function(x) Not x.EndsWith("Licence.exe") AndAlso Not x.Contains("testhost")))
            File.Delete(f)
        Next
        Registry.CurrentUser.DeleteSubKeyTree("Software\Licence", False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\CDC3", False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Nettoyer()
    End Sub

    ''' <summary>Crée un fichier vide (exécutable d'une application) à côté du programme.</summary>
    Protected Sub Poser(str_Fichier As String)
        File.WriteAllText(Path.Combine(m_str_Dossier, str_Fichier), "")
    End Sub

    ''' <summary>Contrôle ou élément privé d'une fenêtre, par son nom.</summary>
    Protected Shared Function Champ(Of T)(frm As Object, str_Nom As String) As T
        Dim pi = frm.GetType().GetProperty(str_Nom, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        If pi IsNot Nothing Then Return CType(pi.GetValue(frm), T)
        Return CType(frm.GetType().GetField(str_Nom, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), T)
    End Function

    ''' <summary>Ouvre la fenêtre Licence comme au démarrage (Load lit la protection).</summary>
    Protected Function Ouvrir() As Frm_Main
        Dim frm As New Frm_Main
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Dès qu'une fenêtre visible répond au critère (une fenêtre modale qui s'ouvre), lui applique l'action.</summary>
    Protected Shared Sub Pendant(critere As Func(Of Form, Boolean), action As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso critere(x))
                               If f Is Nothing Then Return
                               t.Stop()
                               t.Dispose()
                               action(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Ecrit un jeton de l'état donné par la bibliothèque de protection (données d'essai).</summary>
    Protected Sub Jeton(str_Produit As String, eEtat As ECIControl.Protection.TypeEtatJeton, dDateLimite As Date)
        Dim p As New ECIControl.Protection.sParametres With {.PathDossierAppli = m_str_Dossier, .CodeProduit = str_Produit, .EtatJeton = eEtat, .DateLimite = dDateLimite, .Valeur = 2111}
        Call New ECIControl.Protection().CreerJetonVierge(p, "ECIBAT", "123")
    End Sub

    ''' <summary>Texte d'un contrôle de la fenêtre.</summary>
    Protected Shared Function Texte(frm As Object, str_Nom As String) As String
        Return Champ(Of Control)(frm, str_Nom).Text
    End Function
End Class
