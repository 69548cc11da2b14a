' Declares the designer-side half of a DevExpress ribbon form that holds state for reading
' protection keys, serials and tokens, including a table of modules, a Unikey helper and a
' P/Invoke to the Win32 GetKeyState function. Dispose releases the designer's component container
' before handing cleanup to the ribbon form base.
Imports System.ComponentModel
Imports ECIProt.Lecture
Imports ECIProt.Ecriture
Imports ECIProt.Conversion
Imports ECIControl.Conversion


Imports DevExpress.XtraGrid.Views.Base
Imports Registre

Imports ECIApp.Declarations
Imports System.Runtime.InteropServices


Imports DevExpress.XtraSplashScreen


Imports Programmation_Unikey
Imports DevExpress.XtraEditors
Imports System.Threading
Imports Licence.Declaration

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_Main
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only when disposing is True, meaning an explicit Dispose call
        ' rather than finalization; a Nothing container is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, so the ribbon form's own cleanup happens even without
        ' components.
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind directly to these controls' events.
    ''' </summary>
    Friend WithEvents TabPage_CleTimeSTD As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents BarButtonItemReprogrammer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupActions As DevExpress.XtraBars.Ribbon.RibbonPageGroup

#Region "DECLARATIONS"

    ''' <summary>
    ''' FENETRE LICENCE : Vérification et autorisation des modules
    ''' </summary>

    Private Const MSG_TITLE As String = "Fenêtre licence"

    Private monTypeProtection As ECIProt.Lecture.TypeCleProtection
    Private m_ApplicationEnCours As tApplication
    Private m_strApplicationEnCours As String
    Private m_bln_ForcerLectureCle As Boolean

    Private m_bln_LectureProtectionEnCours As Boolean
    Private m_str_DerniereTypeDeProtection As String

    Private m_mesModules As DataTable

    Private m_int_Module_Valide_Location As Integer

#End Region

#Region "[LECTURE PROTECTION] Type de protection clef, série et jeton"

    Private m_o_Jeton As ECIProt.Lecture.sParametresECIProt

#End Region

#Region "DECLARATIONS UNIKEY"

    Private m_o_UNIKEY As Programmation_Unikey.cls_Unikey

#End Region

#Region "A SUPPRIMER ??"

    ''' <summary>
    ''' In the returned Short, the high-order bit set means the key is down and the low-order bit
    ''' reflects toggle state.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetKeyState")>
    Public Shared Function GetKeyState(ByVal keyCode As Integer) As Short
    End Function

#End Region

End Class
