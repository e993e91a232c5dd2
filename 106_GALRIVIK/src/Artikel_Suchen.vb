' Declares the controls and private state of the Artikel_Suchen form, which inherits
' Quatero.Basis.Forms.EvrovanForm. Controls are held in WithEvents fields, so handlers declared
' with Handles clauses attach to whatever object each field currently holds. State fields start at
' language defaults until assigned. Public delegate fields let any code holding the form supply
' callbacks. Importing System.Threading.Thread lets that class's shared members, such as Sleep, be
' called without qualification.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Threading
Imports Quatero.Artikel
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports System.Drawing.Printing
Imports System.Web.Services.Protocols
Imports Quatero.Controls
Imports combit.ListLabel25
Imports WMPLib
Imports Quatero.Artikel.Specialized
Imports GALRIVIK.Suchanbieter
Imports System.Web.Script.Serialization
Imports System.Threading.Thread
Imports System.ServiceModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region " Windows Form Designer generated code "

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these reachable from any code in the same assembly. Assigning a new object to a
    ''' WithEvents field detaches Handles-bound handlers from the old object and attaches them to
    ''' the new one, so swapping a control at run time keeps its handlers.
    ''' </summary>
    Friend WithEvents StapelverarbeitungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShortcutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberGALRIVIKToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BenutzerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InKundenmodusWechselnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InKundenmodusWechselnToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FensterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BestellbuchÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WechselnZuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetaillansichtToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListenansichtToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaltenansichtToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CoveransichtToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmd_Buchfreund As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmd_EinparkenAusparken As System.Windows.Forms.Button
    Friend WithEvents tsmi_Erweiterungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi_Kundenverwaltung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppStoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GefälltMirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoimportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoimportStartenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoimportBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EbookVerkaufshistorieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmd_BelletraWebserviceGesuche As System.Windows.Forms.ToolStripButton
    Friend WithEvents MeineGesucheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeineAngeboteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GesuchEinstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmd_BelletraWebserviceAngebote As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop, so its handler
    ''' may touch these controls directly, but a slow handler freezes the form until it returns.
    ''' </summary>
    Friend WithEvents timer_Gesuche As System.Windows.Forms.Timer
    Friend WithEvents AngebotEinstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LOGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is the first of two column sets. A DataGridViewColumn object can belong to only one
    ''' grid at a time, which is why each set uses its own column objects even where the kinds
    ''' match.
    ''' </summary>
    Friend WithEvents LfdIntern As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNr2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents markiert1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preis2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bestellzeichen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Autor_WK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verlag_WK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmd_BelletraWebserviceBelletra As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EdelweissWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmd_ShowWarenkorbSlideShow As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The second set has nearly the same layout as the first, but the suffixes do not line up:
    ''' LfdNr, markiert and Menge1 here stand where LfdNr2, markiert1 and Menge stand there, and DB
    ''' takes the place of Bestellzeichen.
    ''' </summary>
    Friend WithEvents LfdNrIntern As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents markiert As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Menge1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Autor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DB As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region

    ''' <summary>
    ''' Until assigned, the String fields are Nothing, the Boolean flags are False, and the Integer
    ''' and Long counters and ids are 0. Code that reads them first must handle those values.
    ''' </summary>
    Private m_HKZ As String
    Private m_Warengruppe As String
    Private m_GridHKZ As String
    ''' <summary>
    ''' Both tables are Nothing until assigned, so touching Rows or Columns before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private m_dtArtikelUebernahme As System.Data.DataTable
    Private m_dtNotizzettel As System.Data.DataTable
    Private m_NeuerSuchVorgang As Boolean
    Private m_ErgebnisFiltern As Boolean
    Private m_BeimLaden As Boolean
    Private m_MakroNummer As String
    Private m_MakroSucheAktiv As Boolean
    Private m_AlleHändler As Boolean
    Private m_MakroMengenMulti As Integer
    Private m_progId As String
    Private m_InternetSuchBegriff As String
    Private m_SuchBestellnummer As String
    ''' <summary>
    ''' Because this field is typed by the interface, any implementing object can be stored here,
    ''' and calls through the field reach only the interface members.
    ''' </summary>
    Private m_ArtikelFilter As IArtikel_Suchen_Unterform
    Private m_UgsID As Integer
    Private m_NotizKopfId As Integer
    Private m_NotizElementeId As Integer
    Private m_DatenAufEinmalBereitstellen As Boolean
    Private m_Suchindex As Integer
    Private m_MouseDown As Boolean
    Private m_DatenAnAnwendungÜbergeben As Boolean
    ''' <summary>
    ''' This id is Long while the other ids are Integer. Converting it to Integer throws
    ''' OverflowException for values above 2,147,483,647.
    ''' </summary>
    Private ID_ArtikelDeepLink As Long
    Private strCurSuchanbieter As String
    Private m_Maskenmodus As MaskenModus
    Private m_MitLeeremFormStart As Boolean
    ''' <summary>
    ''' Each delegate field starts as Nothing, so invoking one before it is set throws
    ''' NullReferenceException. Assigning a delegate replaces any earlier target, so callers that
    ''' want several targets must combine delegates instead.
    ''' </summary>
    Public AddArtikelToForm As Delegate_ArtikeltoForm
    Public SetInfoLeiste As Delegate_SetInfoLeiste
    Public setHighlight As Delegate_HighlightAnzahlGefunden
    Public StopSearch As Delegate_SucheAnhalten
    Private objSearchHandler As clsSearchHandler
    Private objAbout As About
    Private aktivierteSuche As String
    Private tip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Friend access lets other classes in the assembly set or read this flag directly.
    ''' </summary>
    Friend blnRestartApp As Boolean
    ''' <summary>
    ''' Three separate fields keep one remembered value per view, so storing a selection for one
    ''' view leaves the other two unchanged.
    ''' </summary>
    Private _lastSelectedArtikelEinzel As Long
    Private _lastSelectedArtikelListe As Long
    Private _lastSelectedArtikelCover As Long
    Private _resetMaxHits As Boolean
    Private _MaxHitsSTandard As Boolean
    Private objweb As clsWeb
    Private frmNutzerModusAuthentification As NutzerModusAuthentification
    ''' <summary>
    ''' This is Nothing until assigned. Formatting and parsing calls that get Nothing as their
    ''' provider use the current thread's culture.
    ''' </summary>
    Private objCultureInfo As System.Globalization.CultureInfo

End Class
