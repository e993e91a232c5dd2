' Declares the designer-managed part of a Windows Forms filter dialog for articles, derived from
' EvrovanForm: its Dispose override, the component container, the filter controls and a few
' private state fields. The controls are declared Friend WithEvents, so any part of the class can
' handle their events through Handles clauses, and other code in the same assembly can reach them
' directly.
Imports Galrivik.clsMain
Imports Galrivik.clsString
Imports Galrivik.clsSuchString
Imports Quatero.Controls
Imports Quatero.Artikel
Imports Quatero.Basis.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still releases its own resources even if disposing
        ' the component container throws.
        Try
            ' The disposing flag is False when the call comes from a finalizer, so managed
            ' components are released only on an explicit Dispose call, and only if the container
            ' was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Language filtering uses a separate combo box for each source, here ZVAB and VLB, with the
    ''' Umbreit one declared further down.
    ''' </summary>
    Friend WithEvents Sprache_Filter_ZVAB As Windows.Forms.ComboBox
    Friend WithEvents Sprache_Filter_VLB As Windows.Forms.ComboBox
    Friend WithEvents check_ErweiterteSuche As Windows.Forms.CheckBox
    Friend WithEvents cmb_KOE_Warengruppenindex As Windows.Forms.ComboBox
    Friend WithEvents cmb_KOE_Warengruppe As Windows.Forms.ComboBox
    Friend WithEvents lbl_Warengruppenindex As Windows.Forms.Label
    Friend WithEvents Titelkategorisierung_Filter As Windows.Forms.ComboBox
    ''' <summary>
    ''' This is a plain Windows Forms TextBox, not a EvrovanTextBox, so members that only EvrovanTextBox
    ''' has are not available on this field.
    ''' </summary>
    Friend WithEvents Warengruppenindex_Filter As Windows.Forms.TextBox
    Friend WithEvents lbl_UmbreitNr As Windows.Forms.Label
    ''' <summary>
    ''' This is also a plain TextBox rather than a EvrovanTextBox.
    ''' </summary>
    Friend WithEvents UmbreitNr_Filter As Windows.Forms.TextBox
    Friend WithEvents cmb_UmbreitEinschraenkung As Windows.Forms.ComboBox
    Friend WithEvents Titelart_Filter2 As Windows.Forms.ComboBox
    ''' <summary>
    ''' The three e-book filters each pair with one of the labels declared just below them.
    ''' </summary>
    Friend WithEvents EbookFormat_Filter As Windows.Forms.ComboBox
    Friend WithEvents EbookKopierschutz_Filter As Windows.Forms.ComboBox
    Friend WithEvents EbookVerkaufsrecht_Filter As Windows.Forms.ComboBox
    Friend WithEvents lbl_EbookFormat As Windows.Forms.Label
    Friend WithEvents lbl_EbookKopierschutz As Windows.Forms.Label
    Friend WithEvents lbl_EbookVerkaufsrecht As Windows.Forms.Label
    Friend WithEvents Sprache_Filter_Umbreit As Windows.Forms.ComboBox
    Friend WithEvents lblArtikelNummer As Windows.Forms.Label
    Friend WithEvents ArtikelNr_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblBesonderheiten As Windows.Forms.Label
    Friend WithEvents lblKundenNr As System.Windows.Forms.Label
    Friend WithEvents lblKundenGruppe As System.Windows.Forms.Label
    Friend WithEvents Besonderheiten_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents KundenNr_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Kundengruppe_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Ort_Filter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents ProduktFormVLB_Filter As ComboBox

    Private m_Suchbegriff As String

    Private ctlLastFocusRegister As TextBox
    Private curFilterModus As FilterModus
    ''' <summary>
    ''' Unlike the other state fields this one is Public, so code outside the form can read or set
    ''' it.
    ''' </summary>
    Public lastSearchIndex As String

    ''' <summary>
    ''' Declared without New, this stays Nothing until something assigns it, so any use must assign
    ''' it first or check for Nothing.
    ''' </summary>
    Private objAmazonKrit As clsAmazonKrit

    ''' <summary>
    ''' Objekt für booklooker (Medium) 2013-09-04
    ''' </summary>
    Private objBookLookerKrit As clsBooklookerKrit

End Class
