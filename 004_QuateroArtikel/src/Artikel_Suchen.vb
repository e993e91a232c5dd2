Option Compare Text

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.SingleLock
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_Suchen
  Inherits EvrovanForm

  'Wird vom Windows Form-Designer benötigt.
  Private components As System.ComponentModel.IContainer

  Friend WithEvents grdArtikelÜbernehmen As Quatero.Controls.EvrovanDataGridView
  Friend WithEvents bNavNotizzettel As Quatero.Controls.EvrovanBindingNavigator
  Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents bNavArtikelÜbernahme As Quatero.Controls.EvrovanBindingNavigator
  Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents btnWarenKorbLöschen As Quatero.Controls.EvrovanButton
  Friend WithEvents MengeErhöhen As System.Windows.Forms.CheckBox
  Friend WithEvents cboNotizzettel As Quatero.Controls.EvrovanMCComboBox
  Friend WithEvents EvrovanDataGridView1 As Quatero.Controls.EvrovanDataGridView
  Friend WithEvents btnNotizDazu As Quatero.Controls.EvrovanButton
  Friend WithEvents btnNotizWeg As Quatero.Controls.EvrovanButton
  Friend WithEvents bsNotizen As System.Windows.Forms.BindingSource
  Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
  Friend WithEvents btnSucheStoppen As Quatero.Controls.EvrovanButton
  Friend WithEvents InfoLeiste As Quatero.Controls.evrovanLabel
  Friend WithEvents btnFilterLöschen As Quatero.Controls.EvrovanButton
  Friend WithEvents chkNurBestand As System.Windows.Forms.CheckBox
  Friend WithEvents chkNurVerkaufte As System.Windows.Forms.CheckBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents EkBis_Filter As Quatero.Controls.EvrovanTextBox
  Friend WithEvents EKVon_Filter As Quatero.Controls.EvrovanTextBox
  Friend WithEvents btnZeileRunter As Quatero.Controls.EvrovanButton
  Friend WithEvents btnZeileHoch As Quatero.Controls.EvrovanButton
  Friend WithEvents btnWarenkorbsenden As Quatero.Controls.EvrovanButton
  Friend WithEvents btnAnsicht_Händler As Quatero.Controls.EvrovanButton
  Friend WithEvents chkIDS As System.Windows.Forms.CheckBox
  Friend WithEvents chkMitVkZahlen As System.Windows.Forms.CheckBox
  Friend WithEvents VonVkDatum As System.Windows.Forms.DateTimePicker
  Friend WithEvents BisVKDatum As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblDatumStrich As System.Windows.Forms.Label
  Friend WithEvents Zeitraum As Quatero.Controls.ctlEingrenzDatumVonBis
  Friend WithEvents Lager As Quatero.Controls.EvrovanComboBox

  ''' <summary>
  ''' These strings start as Nothing, not as an empty string. In this file the = operator treats
  ''' Nothing and an empty string as equal and, under Option Compare Text, compares without regard
  ''' to case. Calling a method on a field that is still Nothing throws.
  ''' </summary>
  Dim m_HKZ As String
  Dim m_Warengruppe As String
  Dim m_SqlRe_Artikel As SqlConnectResult
  Dim m_SqlRe_Notizen As SqlConnectResult
  Dim m_GridHKZ As String
  Dim m_dtArtikelUebernahme As DataTable
  Dim m_dtNotizzettel As DataTable
  Dim m_Anzeigeart As ArtikelSuche.AnzeigeArtArtikel

  Dim m_boolNeuerSuchVorgang As Boolean

  ' zeigt an, ob nach Betätigung des Such - Buttons die neu ermittelten Adresse mit dekategorisierter Sicht als Filter auf die Daten angewandt werden sollen
  Dim m_ErgebnisFiltern As Boolean

  ' Variablen um Mausklicks zu verhindern bei sich änderndem GridDataSource
  Dim m_BeimLaden As Boolean

  ' Enthält die Ergebnisse der Suchfilter Eingaben
  '
  Dim m_MakroNummer As String
  Dim m_MakroSucheAktiv As Boolean
  Dim m_MakroMengenMulti As Integer
  ' 
  Dim m_progId As String

  Dim m_InternetSuchBegriff As String
  Dim m_SuchBestellnummer As String

  Dim m_CurrentSuchErgebnisForm As IArtikel_Suchen_Unterform

  'Für Notizzettel-Übertragung 
  Dim m_UgsID As Integer
  Dim m_NotizKopfId As Integer
  Dim m_NotizElementeId As Integer

  Dim m_DatenAufEinmalBereitstellen As Boolean

  ' Record nummer für  Datenbindung, beim Sucher
  Dim m_Suchindex As Integer

  Dim m_MouseDown As Boolean
  ' Mitteilung, ob die Daten an eine Anwendung übergeben werden sollen
  Dim m_DatenAnAnwendungÜbergeben As Boolean
  ' bei Gleichheit von Kurztext die Sortierung nicht auf Kurzform sondern auf Artikelnummer umstellen
  Dim m_Sortierung As Integer
  Dim m_AufrufVonModul As Integer  ' 0 = from Suche, 1 = from Warenkorb
  Dim m_WhereBedingung As String  ' Parameter für die Unterformulare

  Dim m_NurEinArtikelWählbar As Boolean

  Dim m_SuchBegriffSelected As Boolean

  ' Hilfsvariable zur Übergabe von ID_Artikel bei Aufruf von Deeplink
  Dim ID_ArtikelDeepLink As Long

  ' Variable für Mitteilung der Maskenkonfiguration
  Dim m_Maskenmodus As Artikel_GlobalVar.MaskenModus
  Dim m_MitLeeremFormStart As Boolean
  Dim m_ArtikelZurück As Boolean
  Dim m_BeschreibungSuchFeld As String

  ' Flag um anzuzeigen, dass ekPreise anzuzeigen sind
  Public Property EkPreiseAnzeigen() As Boolean
  ' wieviel Artikel dürfen im Warenkorb liegen
  Public Property MaxArtikelInGrid() As Integer
  ''' <summary>
  ''' Auto-implemented, so it stays 0 until a caller assigns a value.
  ''' </summary>
  Public Property SortWarenkorb() As Integer
  ''' <summary>
  ''' Despite the m_ prefix this is a public auto-implemented property, so code outside the form
  ''' can read and set it.
  ''' </summary>
  Public Property m_MitVkZahlen() As Boolean

  ''' <summary>
  ''' Shared, so one timer serves every open instance of this window. It is not held in
  ''' components, so the Dispose below never releases it. System.Timers.Timer raises Elapsed on a
  ''' thread-pool thread unless SynchronizingObject is set, so handlers that touch controls must
  ''' marshal to the UI thread.
  ''' </summary>
  Shared WarenTimer As System.Timers.Timer

  'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Managed components are released only on an explicit Dispose. When disposing is False the
    ' call comes from finalization, and other managed objects may already be gone. components
    ' stays Nothing if the designer created no component that needs it, hence the check.
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    ' Runs whether or not disposing is True, so base cleanup also happens on finalization, and
    ' always after the own components are released.
    MyBase.Dispose(disposing)
  End Sub

End Class
