' Declares the controls and state fields of a partial form class based on EvrovanForm: filter text
' boxes and combo boxes, a grid with navigator and footer, and values the form keeps between
' operations. None of the fields has an initializer, so each starts as Nothing, 0 or False until
' other code assigns it.
Imports System.Threading
Imports System.Data.OleDb
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports System.Drawing.Printing
Imports Quatero.Artikel.Datenbank.Zugriff
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Datenbank
Imports Quatero.Lager
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.ArtikelFinderDaten
Imports Quatero.Artikel.Sub
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Makrobearbeitung

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Artikel_Finder
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Starts as Nothing; it only holds components once something creates and assigns a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents means any handler bound with a Handles clause is
    ''' detached from the old control and attached to the new one whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents EKVon_Filter As EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents ArtikelNummer_Filter As EvrovanTextBox
    Friend WithEvents lblMatchcode As System.Windows.Forms.Label
    Friend WithEvents Matchcode_Filter As EvrovanTextBox
    Friend WithEvents lblBestellnr As System.Windows.Forms.Label
    Friend WithEvents Bestellnummer_Filter As EvrovanTextBox
    Friend WithEvents lblKurztext As System.Windows.Forms.Label
    Friend WithEvents Kurztext_Filter As EvrovanTextBox
    Friend WithEvents lblPreis As System.Windows.Forms.Label
    Friend WithEvents PreisBis_Filter As EvrovanTextBox
    Friend WithEvents PreisVon_Filter As EvrovanTextBox
    Friend WithEvents RabattGr_Filter As EvrovanMCComboBox
    Friend WithEvents WarenGruppe_Filter As EvrovanMCComboBox
    Friend WithEvents lblWarengruppe As System.Windows.Forms.Label
    Friend WithEvents lblRabattgruppe As System.Windows.Forms.Label
    Friend WithEvents Lager As EvrovanComboBox
    Friend WithEvents lblLager As System.Windows.Forms.Label
    Friend WithEvents btnFilter As EvrovanButton
    Friend WithEvents chkNurBestand As System.Windows.Forms.CheckBox
    Friend WithEvents btnFilterLöschen As EvrovanButton
    Friend WithEvents btnLager As System.Windows.Forms.ToolStripButton
    Friend WithEvents sfhLagerBearbeitung As SubFormHolder
    Friend WithEvents chkNurLagerArtikel As System.Windows.Forms.CheckBox
    Friend WithEvents grdLager As EvrovanDataGridView
    Friend WithEvents bNavLager As EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LagerSummen As DataGridViewFooter
    Friend WithEvents btnNurLagerArtikel As EvrovanRadioButton
    Friend WithEvents lblNurLagerartikel As System.Windows.Forms.Label
    Friend WithEvents VollTextSuchbegriff As EvrovanTextBoxMitBeschreibung
    Friend WithEvents chkTextSuche As CheckBox

#Region "Schalter"

    ''' <summary>
    ''' A Boolean field, so it reads False until it is first set.
    ''' </summary>
    Dim Merke_AsyncSuchen As Boolean

    ''' <summary>
    ''' Debug-Boxen zeigen
    ''' </summary>
    ''' <remarks></remarks>
    Const DebugBoxenZeigen As Boolean = False

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Holds a DatenArt value and has no initializer, so it stays at that type's default until
    ''' assigned.
    ''' </summary>
    Private DatenGrundLage As DatenArt

    'Für Wiederherstellung der Bildschirmeinstellungen
    Dim MerkeBreite As Long
    Dim MerkeSplitter As Long
    Dim MerkeHöhe As Long
#End Region

#Region "Eigenschaften"

    ''' <summary>
    ''' These copy strings start as Nothing. In Visual Basic, comparing Nothing with "" using =
    ''' yields True, so an unset value and an empty one test the same.
    ''' </summary>
    Dim CopyHKZ As String
    Dim CopyBestellNr As String

    ''' <summary>
    ''' Remains Nothing until assigned, so invoking it before then would fail.
    ''' </summary>
    Dim m_OKCallBack As ArtikelFinderOKCallBack
    Dim m_GetHkz As String
    Dim m_GetBestellnr As String
    Dim m_GetArtikelIdent As Integer

    Dim MerkePosSplitterContainer01 As Integer
    Dim MerkeHändler As String
    Dim m_MouseDown As Boolean

#End Region


    ''' <summary>
    ''' Because this field is Shared, all instances of the form see one reference, and it lives as
    ''' long as the class is loaded.
    ''' </summary>
    Private Shared m_Artikel_Finder As Artikel_Finder


    Dim m_Anzeigeart As ArtikelSuche.AnzeigeArtArtikel
    Dim m_MaskenArt As ArtikelMaskenArt

    Dim m_MerkeArtikel As Integer

    Dim m_HändlerBereich As String

    ''' <summary>
    ''' This grid is WithEvents, so Handles clauses on m_grdHändler follow whichever grid is
    ''' assigned here.
    ''' </summary>
    Private WithEvents m_grdHändler As EvrovanHändlerGridView

    'Zur Steuerung ob der neue Befehl paralell starten soll
    Dim m_AufrufHKZ As String
    Dim m_AufrufBestellNr As String
    ''' <summary>
    ''' Starts False when the form object is constructed.
    ''' </summary>
    Dim m_BeimLaden As Boolean

    Dim m_GridHKZ As String
    Dim m_InternetSuchBegriff As String

    Dim ID_ArtikelDeepLink As Long
    Dim m_SuchBestellnummer As String
    Dim m_Nummer As Long

    Dim m_Suchindex As Integer

    Private m_AnlegenGeklickt As Boolean
    ''' <summary>
    ''' Other code can read and write this field directly because it is Public. Its value is 0.0
    ''' until assigned.
    ''' </summary>
    Public Dim AktLagerWert As Double

    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim LagerProgrammStarten As Boolean

End Class
