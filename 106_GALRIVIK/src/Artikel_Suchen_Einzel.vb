' Declares the designer-side part of a partial search form that inherits EvrovanForm and
' implements IArtikel_Suchen_Unterform. It holds the controls for a row of switch buttons, the
' columns of a result grid and a branch-stock panel. It also keeps the form's search, filter and
' display state in private fields. The protected constructor builds the controls, and Dispose
' releases the component container before the base form cleans up.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Math
Imports Quatero.Controls
Imports Quatero.Artikel
Imports Quatero.Basis
Imports Quatero.Basis.PublicEnumerations
Imports Quatero.LocalBase.PublicEnumerations
Imports Quatero.Basis.Classes

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikel_Suchen_Unterform

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. The Nothing check covers a
        ' form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the inherited form always gets to release its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_WeitereBilder As System.Windows.Forms.Label
    Friend WithEvents bn_DetailSwitch As System.Windows.Forms.BindingNavigator
    ''' <summary>
    ''' The cmd_Switch_* buttons and the separators are ToolStripItems, so they can only appear
    ''' inside a tool strip such as the BindingNavigator declared above. They are declared here so
    ''' the designer code can wire their events through WithEvents.
    ''' </summary>
    Friend WithEvents cmd_Switch_Artikeldaten As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmd_Switch_Verlagsdaten As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmd_Switch_Zusatzinfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pic_Border_DetailSwitch As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' LfdIntern through Bdnr are DataGridView columns. Ampel is the only image column and the rest
    ''' are text columns.
    ''' </summary>
    Friend WithEvents LfdIntern As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lfd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ampel As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Autor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LagerBestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Meldenr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einband As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sprache As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Erscheinungsjahr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bdnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panel_Filialbestand As System.Windows.Forms.Panel
    Friend WithEvents Detail_Filialbestände As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmd_Switch_BundleInfo As System.Windows.Forms.ToolStripButton

#Region "====================Eigene von Artikel_Suchen v10 gestohlene Code_zum Anzeigen im DiatailSwitch"
#Region "Eigenschaften"
    Private m_HKZ As String
    Private m_Warengruppe As String
    Private m_NeuerSuchVorgang As Boolean
    Private _artikel_Suchen As Artikel_Suchen

    Private _m_MitLeeremFormStart As Boolean
    Private m_ArtikelSucheHaupt As Artikel_Suchen

    Private m_BeimLaden As Boolean
    Private m_MitLeeremFormStarten As Boolean

    Private m_DragDrop As Integer
    Private m_MouseDown As Boolean

    ''' <summary>
    ''' Field initializers run before the constructor body, so this article object exists before
    ''' InitializeComponent runs and is never Nothing until it is reassigned.
    ''' </summary>
    Private m_CurShownArtikel As New clsBaseArtikel

    Dim objStrings As New clsString
    Dim objUtil As New clsUtils
    Dim blnKeyDown As Boolean = False
    Dim blnIsInBackground As Boolean = False

    Private coverlock As New Object
    Private CoverLupe As CoverView

    'Für die Berechnung von Double-Zahlen
    Dim objDouble As New clsDouble

    Private blnMouseDownDragDrop As Boolean = False
    ''' <summary>
    ''' The string passed to the constructor becomes the item's Name. The box exists from
    ''' construction on, so code can add it to a tool strip at any later point.
    ''' </summary>
    Private FilterTextbox As New System.Windows.Forms.ToolStripTextBox("FilterTextbox")
    Private nutzermodus As clsBenutzergruppenmodus

    Private fireColumnOrderEvent As Boolean = False
    Private isLoadingDetail As Boolean = False

    ''' <summary>
    ''' This is a public, replaceable delegate that starts out pointing at showArtikel. Outside code
    ''' can invoke it to load article data, or assign another handler with the same
    ''' Delegate_LoadArtikelData signature.
    ''' </summary>
    Public LoadArtikelData As Delegate_LoadArtikelData = AddressOf showArtikel
#End Region

#Region "Delegates der Eigenschaften"

    ''' <summary>
    ''' This is a public Long that starts at 0 until it is assigned. Its value is therefore not a
    ''' reliable sign that a row has been selected.
    ''' </summary>
    Public lastSelectedRowIndex As Long

    Private _GridsInSuchfensterAktualisieren As GridsInSuchFenster
    Private _Suchbegriff As String
    Private _MakroNummer As String
    Private _FreierSqlCode As String
    Private _AnzahlArtikelInGrid As Int32
    Private _ArtikelGridRefreshOhneSuche As Boolean


#End Region

#Region "Alle Eigenschaften vom HKZ Suchen"
    Private _Lager As Int32
    Private _AlleHändler As Boolean
    Private _EkPreiseAnzeigen As Boolean
    Private _ErgebnisFiltern As Boolean
    Private _MakroMengenMulti As Int32
    Private _HKZ_Filter As String
    Private _ArtikelNummer_Filter As String
    Private _BestellNummer_Filter As String
    ''' <summary>
    ''' Both price bounds default to 0.0 as Doubles. A zero bound cannot be told apart from a bound
    ''' that was never set.
    ''' </summary>
    Private _PreisVon_Filter As Double
    Private _PreisBis_Filter As Double
    Private _Kurztext_Filter As String
    Private _Matchcode_Filter As String
    Private _RabattGr_Filter As String
    Private _WarenGruppe_Filter As String
    Private _ID_ArtikelDeepLink As Long
    Private _OkBeiClick As Boolean
    Private _DatenAufEinmalBereitstellen As Boolean
    Private _Suchindex As Integer
    Private _Verkauft_Filter As Boolean
    Private _Bestand_Filter As Boolean
#End Region


#End Region 'Eigene von Artikel_Suchen gestohlene Code_zum Anzeigen im DiatailSwitch

    ''' <summary>
    ''' The constructor is protected, so only this class or a derived class can create an instance.
    ''' InitializeComponent runs after all field initializers, so the helper objects above are ready
    ''' when the controls are built.
    ''' </summary>
    Protected Sub New()
        InitializeComponent()
    End Sub

End Class
