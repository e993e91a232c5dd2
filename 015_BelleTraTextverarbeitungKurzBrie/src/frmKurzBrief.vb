Imports BelleTra.Textverarbeitung
Imports BelleTra.Textverarbeitung.Briefvorlagen
Imports Belletra.Basis.Datenbank
Imports BelleTra.Adressen.Allgemein
Imports Belletra.Basis.Methoden
Imports BelleTra.Basis.Controls
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmKurzBrief
    Inherits Belletra.Basis.Forms.BelletraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from the finalizer, and other managed objects must not be
        ' touched then, so components is only released on an explicit Dispose. components stays
        ' Nothing when the designer created no component that needs it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the form's own window handle and resources are
        ' released on the finalizer path too.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer


    Friend WithEvents cmdVorlage As Belletra.Basis.Controls.BelletraButton
    Friend WithEvents ComboBoxVorlage As Belletra.Basis.Controls.BelletraComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFax As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtTel As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents AdrHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents ZoomHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBSignatur As Belletra.Basis.Controls.BelletraComboBox
    Friend WithEvents cmdSignatur As Belletra.Basis.Controls.BelletraButton
    Friend WithEvents txtUnsereNachricht As Belletra.Basis.Controls.BelletraMaskedTextBox
    Friend WithEvents txteMail As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIhreNachricht As Belletra.Basis.Controls.BelletraMaskedTextBox
    Friend WithEvents txtDatum As Belletra.Basis.Controls.BelletraMaskedTextBox
    ''' <summary>
    ''' A TrackBar keeps Value within Minimum..Maximum, and setting a value outside that range
    ''' throws ArgumentOutOfRangeException, so computed zoom values must be clamped before
    ''' assignment.
    ''' </summary>
    Friend WithEvents Zoom As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblzoom As System.Windows.Forms.Label
    Friend WithEvents CBSachbearbeiter As Belletra.Basis.Controls.BelletraComboBox
    Friend WithEvents SBGrid As Belletra.Basis.Controls.BelletraDataGridView
    Friend WithEvents bsSB As System.Windows.Forms.BindingSource
    Friend WithEvents txtUserID As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents EvrovanButton1 As Belletra.Basis.Controls.BelletraButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdEditBriefVorlage As System.Windows.Forms.Button
    Friend WithEvents cmbVorlage As Belletra.Basis.Controls.BelletraComboBox
    Friend WithEvents CBGruppe As Belletra.Basis.Controls.BelletraComboBox
    Friend WithEvents txtGruppe As Belletra.Basis.Controls.BelletraTextBox

    ''' <summary>
    ''' These fields start at the language defaults (0, False or Nothing) until code assigns them. A
    ''' read before loading therefore sees 0 or Nothing rather than loaded values.
    ''' </summary>
    Private _addressNumber As Integer
    Private _addressGroup As Integer
    Private m_Briefanrede As String
    Private SqlRe As SqlConnectResult
    Private SqlReBrief As SqlConnectResult
    Private SqlReUser As SqlConnectResult
    Private m_FrmKurzbriefMain As frmKurzBriefMain
    Private EditorForm As frmEditor
    Private TextEnter As String
    Private TextLeave As String
    Private _documentId As String
    Private klappenSize1 As Integer
    Private klappenSize2 As Integer

    ''' <summary>
    ''' Public fields have no setter logic, so any caller can change them at any time without the
    ''' form being notified or the input being checked.
    ''' </summary>
    Public ActiveNr As Integer
    Public BestellNr As String
    Public RegieNr As String
    Public ProjektNr As String
    Public SuchWertGridNeu As String
    Public SuchParameter As String
    Public FunktionTyp As cmdFunktionenTyp
    Public KBriefTyp As KurzBriefTyp




    Private m_SBVisible As Boolean

    Private rIndex As Integer
    Private m_IhrZeichenIhreNachricht As Boolean


End Class
