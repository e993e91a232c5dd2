' Partial declaration of a Windows Forms window built around an order grid. It declares the grid's
' columns, including text, check box and image columns, plus one menu item. It also holds private
' fields for a clsBaseOrder, a clsBaseArtikel, a selected position number, order settings and
' filter state, which other parts of the partial class share. Dispose releases the designer
' component container before base disposal.
Imports GALRIVIK.clsUtils
Imports combit.ListLabel25
Imports Quatero.Basis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GALRIVIK_OrderV2
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' Components are released only on explicit disposal, not from the finalizer path, and
            ' the container can be Nothing when no designer components were created.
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
    ''' These are declared WithEvents, so handlers can bind to them through Handles clauses.
    ''' </summary>
    Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zugewiesen As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Check box columns carry Boolean cell values, unlike the text columns around them.
    ''' </summary>
    Friend WithEvents Vormerken As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Lagerbestellung As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Verlagsbestellung As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mwst As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rabatt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Einzelpreis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Abholername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bestellzeichen As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells in an image column show images rather than text.
    ''' </summary>
    Friend WithEvents Cover As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Vorgang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Datum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LSNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rechnungsnummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Umbestellt As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents geschlossen As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BestelldateiImportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' None of these fields has an initializer, so the object fields start as Nothing, the Long
    ''' starts at 0 and the Boolean flags start as False until assigned.
    ''' </summary>
    Private m_CurOrder As clsBaseOrder
    Private m_curPosition As clsBaseArtikel
    Private lngSelectedPosition As Long
    Private settingsOrder As clsSettingsOrder
    Private blnFilterAktiv As Boolean
    Private objFilterListOrders As List(Of clsBaseOrder)
    Private objFilterErweitert As frmFilterErweitert
    Private blnSofortBestOK As Boolean
    Private blnSofortBestLief As Boolean
End Class
