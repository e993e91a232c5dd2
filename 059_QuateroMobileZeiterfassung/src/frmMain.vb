' Declares the designer-managed half of the main form, derived from EvrovanForm: its disposal
' override, the controls it holds (group boxes, a binding navigator with a count label, labels, a
' filter button, an import tab page and a subform holder), and fields for project data, project
' strings and two activity flags.
Imports System
Imports System.Data
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports System.Math
Imports Quatero.Controls
Imports Quatero.Basis.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from the finalizer, and only if
        ' the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sgbGridHistory As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents sgbeingrenzung As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmdHistoryFilter As Quatero.Controls.EvrovanButton
    Friend WithEvents txtImport As System.Windows.Forms.TabPage
    Friend WithEvents SFHImport As Quatero.Controls.SubFormHolder

    'Projekte
    Dim dtProjekt As DataTable

    Private Const EZAllToAll As Boolean = False

    Private strProjekte As String
    Private strProjekteDig As String

    Private EZaktiv As Boolean
    Private DigiaktivImp As Boolean
End Class
