' Declares the controls and state of a form derived from EvrovanForm that shows three grids: one
' for the Warenkorb, one for local orders and one for received orders. Each grid has its own
' BindingSource and EvrovanBindingNavigator. Fields with a _WEB or _Local suffix keep the web-side
' and local-side values apart, such as the current Vorgang, search term and device number. The
' class is a designer-marked Partial, so these fields are shared with the rest of the Warenkorb
' class declared elsewhere. There are no members that run code here, only the fields and
' auto-properties they work on.
#Region " Imports "

Imports Microsoft.VisualBasic.PowerPacks
Imports System.ComponentModel
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.WebService.TelbeNia
Imports Quatero.RegieDaten
Imports Microsoft.Office.Interop

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Warenkorb
    Inherits EvrovanForm

#Region " Members "
    ''' <summary>
    ''' Designer container for non-visual components; it is Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach to this control;
    ''' assigning a new instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents Menue As EvrovanToolStrip
    Friend WithEvents btnAufträgeAnzeigen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnStart As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEinstellungen As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdWarenkorb As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnHistorie As System.Windows.Forms.ToolStripButton
    Friend WithEvents drpAbgleichRichtung As System.Windows.Forms.ToolStripComboBox

    Friend WithEvents splitWarenkorb As EvrovanSplitContainer

    Friend WithEvents lblAufträgeLokal As System.Windows.Forms.Label
    Friend WithEvents lblSplitWarenkorb As System.Windows.Forms.Label

    ''' <summary>
    ''' Each navigator has its own count label and separator, so the two lists page and count
    ''' independently.
    ''' </summary>
    Friend WithEvents bNavAufträge As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents bNavWarenkorb As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents grdAufträge As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents drpSortierung_local As EvrovanComboBox
    Friend WithEvents drpSortierung_WEB As EvrovanComboBox
    Friend WithEvents btnSortABA As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSortWEB As Quatero.Controls.EvrovanButton

    ''' <summary>
    ''' BSAuftrag and BSWaren are separate sources, so changing position or filter in one grid does
    ''' not move the other.
    ''' </summary>
    Friend WithEvents BSAuftrag As System.Windows.Forms.BindingSource
    Friend WithEvents BSWaren As System.Windows.Forms.BindingSource

    ''' <summary>
    ''' Auto-implemented property; VB creates the hidden backing field _ListeFürGerät, so no other
    ''' member may use that name.
    ''' </summary>
    Private Property ListeFürGerät As Integer
    Private m_MonteurNummer As Integer
    Private m_MonteurName As String

    Private m_ctrlsBesetzen As ControlsBesetzen

    ''' <summary>
    ''' Unlike its _WEB counterparts this field has an underscore prefix, the same form VB gives
    ''' auto-property backing fields, so an auto-property named Vorgang_Local would clash with it.
    ''' </summary>
    Private _Vorgang_Local As String

    Private m_Vorgang_WEB As String
    Private m_XMLGuid_WEB As String
    Private m_AuftragGUID_WEB As String
    ''' <summary>
    ''' The local and web device numbers are kept in separate fields and can differ for the same
    ''' order.
    ''' </summary>
    Private m_GeräteNummer As Integer
    Private m_GeräteNummer_WEB As Integer
    Private m_Status_WEB As WebService.TelbeNia.NotebookAbgleich.StatusTyp

    ''' <summary>
    ''' Public, so code outside the form can read or replace it directly.
    ''' </summary>
    Public m_Standort As WebService.TelbeNia.NotebookAbgleich.AuftragsTyp
#End Region

#Region " Properties "
    Friend WithEvents btnGeräte As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' One SqlConnectResult per grid, so each grid's query result is held separately.
    ''' </summary>
    Private m_grdAuftragSQLRe As SqlConnectResult
    Private m_grdWarenkorbSQLRe As SqlConnectResult
    ''' <summary>
    ''' Integer defaults to 0 and Boolean to False until something assigns them.
    ''' </summary>
    Private m_PollingInterval As Integer
    Private m_AsyncAbrufAktiv As Boolean
    Friend WithEvents btnArtikel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

#End Region

#Region " Member "
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents subForm As Quatero.Controls.SubFormHolder
    Friend WithEvents btnAdressen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMonteure As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTextbausteine As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblStandort As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnAnsichtAkt As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbxStatusZeile As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnWeitereDaten As System.Windows.Forms.ToolStripButton

    Private m_clsWarenkorb_Alle As EvrovanWarenKorb
    ''' <summary>
    ''' Uses the AuftragsDaten type nested inside EvrovanWarenKorb, paired with the collection field
    ''' above it.
    ''' </summary>
    Private m_clsEvrovanWarenKorbAuftragsDaten_Alle As EvrovanWarenKorb.AuftragsDaten

    Private m_AdressenAbrufenErlaubt As Boolean
    Private m_AutoAbruf As Boolean
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    Friend WithEvents btnAnlegen_Local As Quatero.Controls.EvrovanButton
    Friend WithEvents btnLöschen_WEB As Quatero.Controls.EvrovanButton
    Friend WithEvents btnBearbeiten_Local As System.Windows.Forms.Button
    Friend WithEvents btn_Vorgang_WEB_Anzeigen As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the tabSenden and tabErhalten pages; the received-orders grid and its navigator use
    ''' their own BindingSource, BSAuftragErhalten.
    ''' </summary>
    Friend WithEvents tablokaleAufträge As System.Windows.Forms.TabControl

    Friend WithEvents tabSenden As System.Windows.Forms.TabPage
    Friend WithEvents tabErhalten As System.Windows.Forms.TabPage
    Friend WithEvents grdAufträgeErhalten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bnavAufträgeErhalten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BSAuftragErhalten As System.Windows.Forms.BindingSource
    Friend WithEvents btnAsync As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Local and web search terms are stored separately, so filtering one grid leaves the other's
    ''' term untouched.
    ''' </summary>
    Private m_Suchbegriff_Lokal As String
    Private m_Suchbegriff_WEB As String

    ''' <summary>
    ''' The m_ prefix is part of the property name, so the generated backing field is
    ''' _m_GesendeteAufträgeAnzeigen.
    ''' </summary>
    Private Property m_GesendeteAufträgeAnzeigen As Boolean

    ''' <summary>
    ''' Two flags, one for the web side and one for the local side, record a change of Vorgang
    ''' independently.
    ''' </summary>
    Private VorgangGewechselt As Boolean
    Private VorgangGewechselt_lokal As Boolean

    Private MaskenModus As MaskenStatus

    Private m_ProgrammModus As eProgModus
    Friend WithEvents col_WEB_Arbeit_Telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_Arbeit_Handy As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike the text columns around it, the device number is a combo box column, so its cell
    ''' values must match entries in the column's item list.
    ''' </summary>
    Friend WithEvents col_Web_GeräteNummer As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents col_WEB_LetzteÄnderung As evrovanDataGridDatumAnzeigeDefaultLeer
    Friend WithEvents col_WEB_AuftragGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_xmlGUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_WEB_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Web_Monteur_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmKostenStelle_Web As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbxSelektionMonteur As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cbxSelektionKst As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents lblSelektionMonteur As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblSelektionKST As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnDokumente As EvrovanButton
    ''' <summary>
    ''' Shared fields have no access modifier needed to be Private, live for the whole application
    ''' and keep any assigned Warenkorb reachable until reset to Nothing.
    ''' </summary>
    Private Shared m_Warenkorb As Warenkorb
    Shared m_WarenKorbFenster As Warenkorb

    ''' <summary>
    ''' Auto-properties of type Boolean start as False, so admin mode and the loading state are off
    ''' for every new instance.
    ''' </summary>
    Private Property AdminModus As Boolean

    Private m_alleNeuenMarkiert As Boolean
    Private Property BeimLaden() As Boolean
#End Region
End Class
