' Declares the designer-generated part of an article search form that inherits EvrovanForm. It
' holds references to the form's grid, filter, notepad, macro and shopping-basket controls, plus
' the private fields that carry search, filter and macro state. Every field starts at its type
' default: False, 0, Nothing or Keys.None until something assigns it. The first two Imports bring
' the members of Artikel_Hilfe and Artikel_GlobalVar into scope, so they can be used without
' qualification.
Imports Quatero.Artikel.Utilities.Artikel_Hilfe
Imports Quatero.Artikel.Daten.Artikel_GlobalVar
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datenbank

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, reassigning one detaches any Handles-bound
    ''' handlers from the old object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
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
    Friend WithEvents btnAnsicht_Händler As Quatero.Controls.EvrovanButton
    Friend WithEvents chkMitVkZahlen As System.Windows.Forms.CheckBox
    Friend WithEvents VonVkDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents BisVKDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDatumStrich As System.Windows.Forms.Label
    Friend WithEvents Zeitraum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents Lager As Quatero.Controls.EvrovanComboBox
    Friend WithEvents chkMakroSofortInWK As System.Windows.Forms.CheckBox
    Friend WithEvents VollTextSuchbegriff As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkIDS As System.Windows.Forms.CheckBox
    Friend WithEvents btnZeileRunter As Quatero.Controls.EvrovanButton
    Friend WithEvents btnWarenKorbLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnWarenkorbsenden As Quatero.Controls.EvrovanButton
    Friend WithEvents btnZeileHoch As Quatero.Controls.EvrovanButton
    Friend WithEvents cboArtikelWebFirmen As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkNurEigenMakros As System.Windows.Forms.CheckBox
    Friend WithEvents cboMakroNummer As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboMakroNummer_2 As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents chkTextSuche As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMakroGruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label

#Region "Dll Declarations"

    ''' <summary>
    ''' Stays Nothing until a table is assigned, so a read before assignment must check for Nothing.
    ''' </summary>
    Private m_dtArtikelUebernahme As DataTable '2012
    Private m_dtNotizzettel As DataTable

#End Region

#Region "Variablendeklaration/Konstanten"

    Private m_Warengruppe As String
    ''' <summary>
    ''' The article search and the notes each keep their own SqlConnectResult, so the two result
    ''' sets stay separate.
    ''' </summary>
    Private m_SqlRe_Artikel As SqlConnectResult
    Private m_SqlRe_Notizen As SqlConnectResult
    Private m_GridHKZ As String
    ''' <summary>
    ''' Holds a value of the AnzeigeArtArtikel type from Daten.ArtikelSuche, which selects how
    ''' articles are displayed. Like the other value-type fields, it starts at its zero value.
    ''' </summary>
    Private m_Anzeigeart As Daten.ArtikelSuche.AnzeigeArtArtikel
    Private m_boolNeuerSuchVorgang As Boolean
    Private m_ErgebnisFiltern As Boolean
    Private m_BeimLaden As Boolean
    Private m_MakroNummer As String
    Private m_MakroSucheAktiv As Boolean
    Private m_MakroMengenMulti As Int32
    Private m_progId As String
    Private m_InternetSuchBegriff As String
    Private m_SuchBestellnummer As String
    ''' <summary>
    ''' Typed by the IArtikel_Suchen_Unterform interface rather than a concrete form, so any form
    ''' that implements that interface can be held here as the current result view.
    ''' </summary>
    Private m_CurrentSuchErgebnisForm As IArtikel_Suchen_Unterform '21.08.2014
    Private m_UgsID As Integer
    Private m_NotizKopfId As Int32
    Private m_NotizElementeId As Int32
    Private m_DatenBeiEingabeAnzeigen As Boolean  '24.09.2012
    Private m_MouseDown As Boolean '2015_01_19
    Private m_DatenAnAnwendungÜbergeben As Boolean
    Private m_Sortierung As Int32
    Private m_AufrufVonModul As Daten.ArtikelSuche.AufrufModul
    Private m_WhereBedingung As String
    Private m_NurEinArtikelWählbar As Boolean
    Private m_SuchBegriffSelected As Boolean
    ''' <summary>
    ''' Unlike the other Integer and Int32 ids here, this one is Int64, so it accepts ids beyond the
    ''' Int32 range of about 2.1 billion.
    ''' </summary>
    Private ID_ArtikelDeepLink As Int64
    Private m_Maskenmodus As MaskenModus
    Private m_MitLeeremFormStart As Boolean
    Private m_ArtikelZurück As Boolean

    ''' <summary>
    ''' Stays Nothing until a table is assigned.
    ''' </summary>
    Private m_MakroDataTable As DataTable
#End Region

    ''' <summary>
    ''' Because this field is Shared, one Artikel_Suchen reference is held for the whole class, not
    ''' one per instance, and it lives as long as the type does.
    ''' </summary>
    Private Shared m_Artikel_Suchen As Artikel_Suchen

    Private MerkeAnzahlInGrid As Integer
    ''' <summary>
    ''' Starts at Date.MinValue until it is set.
    ''' </summary>
    Private Startzeit As Date
    ''' <summary>
    ''' Starts as Keys.None, which is the zero value of Keys, until a key is recorded.
    ''' </summary>
    Private LastKey As Keys

End Class
