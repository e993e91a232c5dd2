' Declares the designer-generated part of a short-letter form that inherits from EvrovanForm. It
' holds the form's controls as WithEvents fields, a Dispose override that releases the designer's
' component container, and private and public fields for form state. None of these fields are
' initialised here, so each starts at its type's default until something assigns it.
Imports BelleTra.Textverarbeitung
Imports BelleTra.Textverarbeitung.Briefvorlagen
Imports Quatero.Basis.Datenbank
Imports BelleTra.Adressen.Allgemein
Imports Belletra.Basis.Methoden
Imports Quatero.Controls
Imports System.Resources

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmKurzBrief
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, since disposing is False on
        ' the finalizer path; components stays Nothing if the designer created no container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases and comes after the container, so the form's own
        ' controls are released last.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' Because the controls are WithEvents, any Handles clauses attach to whatever instance the
    ''' field holds, and assigning a new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents cmdVorlage As Quatero.Controls.EvrovanButton
    Friend WithEvents ComboBoxVorlage As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFax As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtTel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents AdrHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents ZoomHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBSignatur As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmdSignatur As Quatero.Controls.EvrovanButton
    Friend WithEvents txtUnsereNachricht As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents txteMail As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIhreNachricht As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents txtDatum As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents Zoom As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblzoom As System.Windows.Forms.Label
    Friend WithEvents CBSachbearbeiter As Quatero.Controls.EvrovanComboBox
    Friend WithEvents SBGrid As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsSB As System.Windows.Forms.BindingSource
    Friend WithEvents txtUserID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents EvrovanButton1 As Quatero.Controls.EvrovanButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdEditBriefVorlage As System.Windows.Forms.Button
    Friend WithEvents cmbVorlage As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CBGruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtGruppe As Quatero.Controls.EvrovanTextBox

    ''' <summary>
    ''' These start at 0, Nothing or an empty reference until assigned, and no assignment is shown
    ''' here.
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
    ''' Public fields can be set by any caller before the form is shown, and nothing here checks
    ''' their values.
    ''' </summary>
    Public ActiveNr As Integer
    Public BestellNr As String
    Public RegieNr As String
    Public ProjektNr As String
    Public SuchWertGridNeu As String
    Public SuchParameter As String
    Public FunktionTyp As cmdFunktionenTyp
    Public KBriefTyp As KurzBriefTyp




    ''' <summary>
    ''' This flag defaults to False.
    ''' </summary>
    Private m_SBVisible As Boolean

    ''' <summary>
    ''' rIndex defaults to 0 and the flag below it defaults to False.
    ''' </summary>
    Private rIndex As Integer
    Private m_IhrZeichenIhreNachricht As Boolean


End Class
