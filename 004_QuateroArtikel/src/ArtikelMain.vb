' Declares part of a form class derived from EvrovanForm. It holds the designer controls for a
' raw-material surcharge area, a heating-label tab and a features tab, along with the form's
' private working state. The features tab pairs a data grid with a BindingSource and a binding
' navigator that has plus and minus buttons. Shared and per-instance database results, status
' values and flags sit alongside these controls.
Imports System.Data.SqlClient
Imports Quatero.Controls
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Makrobearbeitung
Imports Quatero.Basis.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ArtikelMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets handler methods attach to their events through
    ''' Handles clauses, in this file or any other part of the partial class.
    ''' </summary>
    Friend WithEvents tbxEK_Rohstoff_Mit As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxRohstoffzuschlag_100 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents tbxRohstoffGesamt_1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxRohstoffzuschlag_1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxRohstoffPlus1Prozent_1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents tabHeatingLabel As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxHeating_ProduktNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents cbxHeating_ProduktTyp As Quatero.Controls.EvrovanComboBox
    ''' <summary>
    ''' SubFormHolder is a Quatero control, so its statistics content is set up outside these
    ''' declarations.
    ''' </summary>
    Friend WithEvents sfhStatistik As Quatero.Controls.SubFormHolder
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkHautpArtikel As System.Windows.Forms.CheckBox
    Friend WithEvents tabMerkmale As System.Windows.Forms.TabPage
    Friend WithEvents grpMerkmale As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Merkmale_DatenMinus As Quatero.Controls.EvrovanButton
    Friend WithEvents Merkmale_DatenPlus As Quatero.Controls.EvrovanButton
    Friend WithEvents bNavMerkmale As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The features grid shows its rows through BS_Merkmale, and bNavMerkmale moves between those
    ''' rows.
    ''' </summary>
    Friend WithEvents grdMerkmale As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BS_Merkmale As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The column types fix the cell editors: the designation column is picked from a list, the
    ''' article ID column is plain text, and the boolean value column is a checkbox.
    ''' </summary>
    Friend WithEvents colMerkmale_Bezeichnung As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colMerkmale_ArtikelID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMerkmale_Wert_Boolean As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents EvrovanLabel9 As evrovanLabel
    Friend WithEvents chkNotiz_Anzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents btnLieferantenIDAkt As Quatero.Controls.EvrovanButton
    Friend WithEvents LangTextImmerDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents lblLangTextImmerDrucken As evrovanLabel
    Friend WithEvents cbxHeating_LieferantID As EvrovanComboBox
    Friend WithEvents btnUnterArtRunter As EvrovanButton
    Friend WithEvents btnUnterArtRauf As EvrovanButton

    ''' <summary>
    ''' The leading underscore here and on other fields is only a naming style and does not change
    ''' access; these fields are private like the m_ ones.
    ''' </summary>
    Private _BearbeitenGeklickt As Boolean

    ''' <summary>
    ''' The factor is 1 plus 0.01, so a purchase price of 500 multiplied by it becomes 505.
    ''' </summary>
    Private Const KupferBezugskosten As Double = 1.01 '1% vom Kupfer EK als Bezugskosten wird aufgeschlagen
    ''' <summary>
    ''' Because this field is Shared, every ArtikelMain instance reads and writes this single
    ''' reference.
    ''' </summary>
    Private Shared m_ArtikelMain As ArtikelMain
    ''' <summary>
    ''' This field and _DatenStatus share the ArtikelStatus type but are separate fields, so each
    ''' can hold a different status.
    ''' </summary>
    Private m_BearbeitungsStatus As ArtikelStatus
    Public SqlRe As SqlConnectResult
    ''' <summary>
    ''' These three results are fields separate from the public SqlRe, so each one can be held and
    ''' replaced on its own.
    ''' </summary>
    Private sqlRe_UnterArtikel, sqlRe_Merkmale, sqlRe_PreisGruppen As SqlConnectResult
    Private FelderGebunden As Boolean
    Private m_Hauptform As Artikel_Finder
    Private m_SqlString As String
    Private SpeichernOk As Boolean
    Private m_HändlerGewechselt As Boolean
    Private m_BeimPreiseAktualisieren As Boolean
    Private m_VorgangsNummer As String
    Private m_VorgangsArt As VorgangsArten
    Private clsds As Daten.Preise
    Private _DatenStatus As ArtikelStatus
    Private m_PreisArt As String
    Private m_ArtikelFelder As String
    Private _EkPreiseAnzeigen As Boolean
    Private m_MerkeHKZ As String
    Private ReferenzPreisSetzen As Boolean
    Private MerkeBestellNr As String
    Private _aktRohstoffID As Integer

End Class
