' Loads a history XML file into a DataSet and shows its first table in a grid, one version at a
' time. The distinct Version values form an ordered list, and an index into it picks which version
' the Version column filter shows. The Precedent and Suivant buttons move that index down or up
' and keep the buttons' enabled state and ImageIndex in step with it. Every load rebuilds the list
' and resets the view to the last distinct version.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Public Class HistoriqueVersions
    Private Const CONST_NOM_FIC_XML As String = "historique.xml"
    ''' <summary>
    ''' Set to True while RemplirHistorique binds the grid, and reset in its Finally block even when
    ''' loading fails.
    ''' </summary>
    Private MblnChargement As Boolean
    ''' <summary>
    ''' Index into tabVersionDisctint of the version currently shown by the Version filter; it stays
    ''' between 0 and Count - 1 after a successful load.
    ''' </summary>
    Private mindexVersionEnCours As Integer

    ''' <summary>
    ''' Distinct versions in their order of first appearance in the file, not sorted; rows with
    ''' versions 1.0, 1.0, 1.1 give [1.0, 1.1].
    ''' </summary>
    Private tabVersionDisctint As New List(Of String)
    Public Sub New()
        InitializeComponent()
        Try
            ' A missing default file leaves the grid empty; a load error is reported by
            ' RemplirHistorique itself.
            Dim ficherHisto As New FileInfo(Path.Combine(Application.StartupPath, CONST_NOM_FIC_XML))
            If ficherHisto.Exists Then
                Me.RemplirHistorique(ficherHisto)
            End If

        Catch ex As Exception
        End Try
    End Sub


    Public WriteOnly Property NomFichierHisto As String
        Set(value As String)

            ' The name is resolved against the startup folder; each assignment of an existing file
            ' reloads the grid and resets navigation.
            Dim ficherHisto As New FileInfo(Path.Combine(Application.StartupPath, value))
            If ficherHisto.Exists Then
                Me.RemplirHistorique(ficherHisto)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Remplir la gridcontrol à partir d'un fichier xml
    ''' </summary>
    ''' <param name="FicXmlALire"></param>
    ''' <returns> True si chargement réussi, False sinon</returns>
    ''' <remarks></remarks>
    Public Function RemplirHistorique(FicXmlALire As FileInfo) As Boolean
        Try
            Dim ds As New DataSet
            ds.ReadXml(FicXmlALire.FullName)
            Dim lstVersionDistinct As New List(Of String)
            ' Only the first table is used, and each row needs a Version value, since CStr on a
            ' DBNull row throws and the load fails with a message.
            For Each dr As DataRow In ds.Tables(0).Rows
                lstVersionDistinct.Add(CStr(dr.Item("Version")))

            Next
            tabVersionDisctint.Clear()
            tabVersionDisctint.AddRange(lstVersionDistinct.Distinct)

            ' Starts on the last distinct version; with an empty table this is -1, so the Item
            ' call below throws and the load returns False.
            mindexVersionEnCours = tabVersionDisctint.Count - 1

            MblnChargement = True
            GridControlHistorique.DataSource = ds.Tables(0)
            With GridViewHistorique
                ' Keeps only rows whose Afficher value matches "-1".
                .Columns("Afficher").FilterInfo = _
                    New DevExpress.XtraGrid.Columns.ColumnFilterInfo(.Columns("Afficher"), "-1")

                .Columns("Version").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
                .Columns("Version").SortIndex = 0

                ' Shows only the last distinct version, which matches the starting index and the
                ' disabled Suivant button.
                .Columns("Version").FilterInfo = _
                    New DevExpress.XtraGrid.Columns.ColumnFilterInfo(.Columns("Version"), tabVersionDisctint.Item(tabVersionDisctint.Count - 1))

                .Columns("Id").Visible = False
                .Columns("Afficher").Visible = False
                .Columns("Version").Visible = False
                .Columns("Type").Visible = False
                .Columns("Date").Visible = False

            End With
            ButtonSuivant.Enabled = False
            ' Image 3 marks a disabled Suivant and image 2 an enabled one; Precedent uses 0
            ' enabled and 1 disabled.
            ButtonSuivant.ImageIndex = 3
            ButtonPrecedent.Enabled = True
            ButtonPrecedent.ImageIndex = 0

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            MblnChargement = False
        End Try

    End Function

#Region "Evènements disponibles"
    Private Sub GridControlHistorique_Click(sender As Object, e As EventArgs) Handles GridControlHistorique.Click

    End Sub
#End Region
    Private Sub GridViewHistorique_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridViewHistorique.CustomColumnDisplayText
        If (e.Column.GroupIndex = 0) Then
            Try
                ' Appends the Date of row handle 0 to the text of level-0 grouped columns; any
                ' failure leaves the text unchanged.
                e.DisplayText += " (" & GridViewHistorique.GetDataRow(0).Item("Date") & ")"

            Catch ex As Exception

            End Try

        End If

    End Sub

    Private Sub GridViewHistorique_CustomDrawGroupRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs) Handles GridViewHistorique.CustomDrawGroupRow

    End Sub

    Private Sub ButtonPrecedent_Click(sender As Object, e As EventArgs) Handles ButtonPrecedent.Click

        ' With a single version the index is already 0, so the first click only disables
        ' Precedent.
        If mindexVersionEnCours > 0 Then
            mindexVersionEnCours -= 1

            GridViewHistorique.Columns("Version").FilterInfo = _
                    New DevExpress.XtraGrid.Columns.ColumnFilterInfo(GridViewHistorique.Columns("Version"), tabVersionDisctint.Item(mindexVersionEnCours))
            ButtonSuivant.Enabled = True
            ButtonSuivant.ImageIndex = 2

            If mindexVersionEnCours = 0 Then
                ButtonPrecedent.Enabled = False
                ButtonPrecedent.ImageIndex = 1

            End If
        Else

            ButtonPrecedent.Enabled = False
            ButtonPrecedent.ImageIndex = 1

        End If
    End Sub

    Private Sub ButtonSuivant_Click(sender As Object, e As EventArgs) Handles ButtonSuivant.Click

        ' Bounds the index by the list's last position; on reaching it, Suivant is disabled so the
        ' index cannot pass Count - 1.
        If mindexVersionEnCours < tabVersionDisctint.Count - 1 Then
            mindexVersionEnCours += 1

            GridViewHistorique.Columns("Version").FilterInfo = _
                    New DevExpress.XtraGrid.Columns.ColumnFilterInfo(GridViewHistorique.Columns("Version"), tabVersionDisctint.Item(mindexVersionEnCours))

            ButtonPrecedent.Enabled = True
            ButtonPrecedent.ImageIndex = 0

            If mindexVersionEnCours = tabVersionDisctint.Count - 1 Then
                ButtonSuivant.Enabled = False
                ButtonSuivant.ImageIndex = 3

            End If
        Else

            ButtonSuivant.Enabled = False
            ButtonSuivant.ImageIndex = 3

        End If
    End Sub

    Private Sub HistoriqueVersions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GridControlHistorique.BackColor = Color.Transparent
    End Sub

    Private Sub GridViewHistorique_DoubleClick(sender As Object, e As EventArgs) Handles GridViewHistorique.DoubleClick

    End Sub
End Class
