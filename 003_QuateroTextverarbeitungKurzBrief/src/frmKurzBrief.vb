' Declares the designer half of a partial form class derived from EvrovanForm: the control fields
' for address, reference, date, template, signature, zoom and grid inputs, plus the plain fields
' that carry the form's state between calls. Each control is declared WithEvents, so any method of
' the class with a matching Handles clause is wired to whatever instance the field holds. Dispose
' releases the designer's component container and then hands off to the base form. No state field
' has an initializer, so each starts at its type default (0, False or Nothing) until some member
' assigns it.
Imports System.Windows.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports quatero.Druckengine
Imports Quatero.Basis.Vorgaben

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmKurzBrief
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call (disposing True). During
        ' finalization, managed objects may already be collected, so they are left alone then. The
        ' Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether disposing is True or False, so EvrovanForm's own cleanup is
        ' never skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these fields, and reassigning a field moves those
    ''' handlers to the new object. Friend access makes each control reachable from any type in the
    ''' same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents cmdDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents GBoxEditor As System.Windows.Forms.GroupBox
    Friend WithEvents SubFormHolderKurzBrief As Quatero.Controls.SubFormHolder
    Friend WithEvents GBoxAdr As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAdrSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblzuHänden As System.Windows.Forms.Label
    Friend WithEvents txtLand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents txtPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblPLZ As System.Windows.Forms.Label
    Friend WithEvents txtStraße As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblStraße As System.Windows.Forms.Label
    Friend WithEvents txtName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents txtAnrede As Quatero.Controls.EvrovanTextBox
    Friend WithEvents GBoxZ As System.Windows.Forms.GroupBox
    Friend WithEvents txtSachbearbeiter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtIZeichen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUZeichen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblUnserZeichen As System.Windows.Forms.Label
    Friend WithEvents lblIhrZeichen As System.Windows.Forms.Label
    Friend WithEvents lblSachbearbeiter As System.Windows.Forms.Label
    Friend WithEvents lblBetreff As System.Windows.Forms.Label
    Friend WithEvents txtBetreff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmdAusblenden2 As Quatero.Controls.EvrovanButton
    Friend WithEvents txtzuHänden As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmdAusblenden As Quatero.Controls.EvrovanButton
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents txtKundenNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBestellVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtProjektVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRegieVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblKundenNr As System.Windows.Forms.Label
    Friend WithEvents cmdSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents txtID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblUnsereNachricht As System.Windows.Forms.Label
    Friend WithEvents lblIhreNachricht As System.Windows.Forms.Label
    Friend WithEvents cmdVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdFunktionen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdBearbeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents lblRegie As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblProjekt As System.Windows.Forms.Label
    Friend WithEvents lblBestell As System.Windows.Forms.Label
    Friend WithEvents evrovan As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanComboVorlagen As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmdVorlage As Quatero.Controls.EvrovanButton
    Friend WithEvents ComboBoxVorlage As quatero.Controls.EvrovanComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFax As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtTel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CBSignatur As quatero.Controls.EvrovanComboBox
    Friend WithEvents cmdSignatur As quatero.Controls.EvrovanButton
    Friend WithEvents txtUnsereNachricht As quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents txteMail As quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtIhreNachricht As quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents txtDatum As quatero.Controls.EvrovanMaskedTextBox
    ''' <summary>
    ''' A standard TrackBar keeps its Value between Minimum and Maximum. Any zoom factor read from
    ''' it is therefore bounded by those two settings.
    ''' </summary>
    Friend WithEvents Zoom As System.Windows.Forms.TrackBar
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblzoom As System.Windows.Forms.Label
    Friend WithEvents CBSachbearbeiter As quatero.Controls.EvrovanComboBox
    Friend WithEvents SBGrid As quatero.Controls.EvrovanDataGridView
    ''' <summary>
    ''' A BindingSource sits between a data source and the controls bound to it, tracking the
    ''' current item and passing on list changes.
    ''' </summary>
    Friend WithEvents bsSB As System.Windows.Forms.BindingSource
    Friend WithEvents txtUserID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbVorlage As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents EvrovanButton1 As quatero.Controls.EvrovanButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CBGruppe As quatero.Controls.EvrovanComboBox
    Friend WithEvents txtGruppe As quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName3 As quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName3 As System.Windows.Forms.Label

    ''' <summary>
    ''' Integer fields start at 0 until assigned. Code reading them earlier sees 0, not an error.
    ''' </summary>
    Private AdrNr As Integer

    Private AdrGr As Integer

    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string. A comparison or method call on it
    ''' before assignment must allow for that.
    ''' </summary>
    Private m_Briefanrede As String
    Dim vis As Integer
    Dim vis2 As Integer
    Dim FelderGebunden As Boolean

    ''' <summary>
    ''' Three separate SqlConnectResult fields let the form hold three results at the same time, so
    ''' filling one does not overwrite the others.
    ''' </summary>
    Dim SqlRe As SqlConnectResult
    Private SqlReBrief As SqlConnectResult
    Private SqlReUser As SqlConnectResult

    Private m_FrmKurzbriefMain As frmKurzBriefMain

    Dim f As frmEditor

    Dim SpeichernClick As Boolean

    Private frmRTF As frmRTF
    Dim TextEnter As String 'Textinhalt vor dem Bearbeiten
    Dim TextLeave As String 'Textinhalt nach dem Bearbeiten

    Private UserID As String
    Private AllowZoom As Boolean

    Private Serienbrief As Boolean
    Private IDD As String

    Private klappenSize1 As Integer
    Private klappenSize2 As Integer
    Private m_SBVisible As Boolean
    Private rIndex As Integer
    Private m_IhrZeichenIhreNachricht As Boolean

    ''' <summary>
    ''' These are public fields, not properties. Any code holding a reference to the form can read
    ''' or overwrite them directly, with no validation or change notification.
    ''' </summary>
    Public verändert As Boolean
    Public AN As Integer
    Public BeN As String
    Public ReN As String
    Public PrN As String

    Public SuchWertGridNeu As String
    Public SuchParameter As String
    ''' <summary>
    ''' Fields of an enum type start at the enum's zero value until they are assigned.
    ''' </summary>
    Public FunktionTyp As cmdFunktionenTyp
    Public KBriefTyp As KurzBriefTyp

    ''' <summary>
    ''' The public Boolean flags start False, so a caller that never sets them gets the False
    ''' behaviour.
    ''' </summary>
    Public bearbeiten As Boolean
    Public TextWurdeGeaendert As Boolean
    ''' <summary>
    ''' Start, Start2 and SigStart also start False. Each form instance therefore begins with all
    ''' three cleared.
    ''' </summary>
    Private Start As Boolean
    Private Start2 As Boolean
    Private SigStart As Boolean


    ''' <summary>
    ''' The DataTable stays Nothing until assigned, so any access to its rows or columns before then
    ''' fails. The flags declared after it start False.
    ''' </summary>
    Private tblKurzBrief As DataTable
    Private Gebunden As Boolean
    Private GebundenBrief As Boolean
    Private BriefanredeDa As Boolean


End Class
