Imports System.ComponentModel
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben.evrovanVorgaben
Imports Quatero.Kundendienst.Allgemein

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProjektauftragSuchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Diese Klasse  dient zum Suchen, Anzeigen und Bearbeiten von Projekt-, Auftrags-, Regie- oder Aufmaßdaten Die Suche selbst, 
    'also der Aufruf der einschlägigen evrovanProjekte.HoleProjekte(....) oder .getAufträge(... )  wird in das Projekt Quatero.Projektauftrag.Datenzugriff 
    'verlagert. Problematisch ist hier, dass die Datenanzeige, also die Übertragung auf die UI Controls nach wie vor hier geschehen muss, 
    'das macht diese Klasse leider sehr mächtig und unübersichtlich.

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form still releases its window handle and controls
        ' even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer. The designer components
            ' may already be finalized by then, so they are only disposed on an explicit Dispose
            ' call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DruckDatumAuftrag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DruckDatumRechnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DruckDatumABRechnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse1Felder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse2Felder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse3Felder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Adresse4Felder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AuftragFelder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatumFelder As System.Windows.Forms.DataGridViewTextBoxColumn

    Private blnDatenGeändert As Boolean
    Private strProgID As String
    ''' <summary>
    ''' A delegate field is Nothing until it is assigned, and invoking it in that state throws a
    ''' NullReferenceException.
    ''' </summary>
    Private delSuchErgebnisAnzeigenAuftrag As frmProjektauftragSuchen.SuchErgebnisAnzeigen
    Private delSuchErgebnisAnzeigenAuftragStep2 As frmProjektauftragSuchen.SuchErgebnisAnzeigen
    Private delSuchErgebnisAnzeigenRegie As frmProjektauftragSuchen.SuchErgebnisAnzeigen
    Private delProjektKopfdatenSuche As frmProjektauftragSuchen.ProjektKopfdatenSuche
    Private blnConfigTreeCheck As Boolean
    Private objAsyncQryAuftrag As Quatero.Basis.Forms.evrovanAsyncCommand
    Private objAsyncQryRegie As Quatero.Basis.Forms.evrovanAsyncCommand
    Private blnProjektInitLäuft As Boolean
    Private blnProjektSucheLäuft As Boolean
    Private blnRegieSucheLäuft As Boolean
    Private lngLastProjektMarker As Integer
    Private lngLastDatumMarker As Integer
    'Die private Methode MultiFilterDatenübergeben erlaubt die Übergabe der Suchbegriffe vom Parent (Klasse evrovanProjektRegieSuche)
    'Parent kann leer sein. 
    Private objParent As evrovanProjektRegieSuche

    'RegKey für Speicherung

    'Collection aller Auftrags-/Regie- oder Aufmaßdetails
    'Bindingsource für DatenGrid Auftragsdetails
    Private objBindingSource As System.Windows.Forms.BindingSource
    'Klassenvariablen festlegen
    'Connection zu SQL-Server (SQL Server Authentication) und Default Datenbank festlegen
    Private objData As Quatero.Basis.Datenbank.SqlConnectResult

    Private objCmdUpdateProjekt As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' This auto-property starts as False and can be set from anywhere in the same assembly.
    ''' </summary>
    Friend Property BeimLaden As Boolean

    'Anweisung an evrovanProjekte_s.GetProjekte zur Anzeige oder zum Bearbeiten
    ''' <summary>
    ''' This field holds 0 until it is first assigned, because that is the Integer default.
    ''' </summary>
    Private intSuchAuftragStatus As Integer ' Ergebnis Combobox evrovanProjektRegieSuche.ICMDeterminAuftragStatus
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Tests on them should use
    ''' String.IsNullOrEmpty so that both states count as no filter.
    ''' </summary>
    Private strSuchListeBearbStatus As String
    Private strSuchSuchbegriffe As String

    Private objMultiThreadForm As Quatero.Basis.Forms.evrovanAsyncCommand
    Private blnKopfdatenSucheAktiv As Boolean
    Private blnAdrSucheAktiv As Boolean

End Class
