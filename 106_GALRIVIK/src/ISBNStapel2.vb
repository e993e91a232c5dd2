' Declares the designer-side fields of a form derived from LightForm: its text boxes, labels,
' buttons, check boxes, combo boxes, group boxes, a file dialog, a custom grid with typed columns,
' and private working state. Dispose releases the designer's component container before handing
' off to the base class.
Imports System.Collections.Generic
Imports System.Data.SQLite

Imports Quatero.basis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ISBNStapel2
    Inherits LightForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls are WithEvents fields, so any Handles clauses that name them bind to the
    ''' instance currently stored in the field. Assigning a new control to one of these fields moves
    ''' those handlers to the new instance.
    ''' </summary>
    Friend WithEvents txtISBN As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdEintragen As System.Windows.Forms.Button
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents cmd_InWarenkorb As System.Windows.Forms.Button
    Friend WithEvents cmd_InNotizzettel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_Datenbank As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_RowCountGefunden As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_RowCountNichtGefunden As System.Windows.Forms.Label
    Friend WithEvents cmd_StapelLoeschen As System.Windows.Forms.Button
    Friend WithEvents lbl_Bestellzeichen As System.Windows.Forms.Label
    Friend WithEvents lbl_Notiz As System.Windows.Forms.Label
    Friend WithEvents lbl_Kunde As System.Windows.Forms.Label
    Friend WithEvents lbl_Abteilungskennzeichen As System.Windows.Forms.Label
    Friend WithEvents txt_Bestellzeichen As System.Windows.Forms.TextBox
    Friend WithEvents txt_Notiz As System.Windows.Forms.TextBox
    Friend WithEvents txt_Kunde As System.Windows.Forms.TextBox
    Friend WithEvents txt_Abteilungskennzeichen As System.Windows.Forms.TextBox
    Friend WithEvents lbl_menge As System.Windows.Forms.Label
    Friend WithEvents txt_Menge As System.Windows.Forms.TextBox
    Friend WithEvents grp_Bestelldaten As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_TextDatei As System.Windows.Forms.Button
    ''' <summary>
    ''' A dialog is a component, not a control, so it does not belong to the form's Controls
    ''' collection; it is the kind of object the designer usually registers in the components
    ''' container.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents check_Vormerken As System.Windows.Forms.CheckBox
    Friend WithEvents check_Lagerbestellung As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_SaveFromList As System.Windows.Forms.Button
    Friend WithEvents cmd_InWWS As System.Windows.Forms.Button
    Friend WithEvents check_VerlagStehenLassen As System.Windows.Forms.CheckBox
    Friend WithEvents check_Verlagsbest As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_KundeWeg As System.Windows.Forms.Button
    Friend WithEvents cmd_KundeSuchen As System.Windows.Forms.Button
    Friend WithEvents txt_KundenID As System.Windows.Forms.TextBox
    Friend WithEvents cbVerl As System.Windows.Forms.CheckBox
    Friend WithEvents cbLager As System.Windows.Forms.CheckBox
    Friend WithEvents cbVorm As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_EinheitsVerlag As System.Windows.Forms.ComboBox
    Friend WithEvents cbEinheitsverlag As System.Windows.Forms.CheckBox
    Friend WithEvents grp_CheckAll As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These columns are held as fields so code can refer to them by name rather than by index.
    ''' Text columns hold cell text, while the check box and image columns hold their own cell value
    ''' types.
    ''' </summary>
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Autor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bestellzeichen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Meldenummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Vormerken As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Lagerbestellung As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents VerlagsBestellung As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Info As System.Windows.Forms.DataGridViewImageColumn

#Region "Private Member"
    Private mainform As Artikel_Suchen
    Private objUtil As clsUtils

    ''' <summary>
    ''' Declared without New, so this list is Nothing until code assigns one; a reader must check
    ''' for Nothing rather than assume it is empty.
    ''' </summary>
    Private lstTempArtikel As List(Of clsBaseArtikel)

    ''' <summary>
    ''' Both flags start as False, because Boolean fields default to False when the form is created.
    ''' </summary>
    Private blnDontKillOnReload As Boolean
    Private werteGeladen As Boolean
    ''' <summary>
    ''' Nothing until assigned, like the other reference fields in this region.
    ''' </summary>
    Private objKundenAdresse As clsKundenAdresse

#End Region

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs even if disposing the container
        ' throws.
        Try
            ' When disposing is False, the call comes from the finalizer and managed objects must
            ' not be touched, so only the base class cleanup runs. The container can also be
            ' Nothing if the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
