' Declares the controls of a form derived from EvrovanForm and releases its component container on
' disposal. The fields include date pickers and range controls, combo boxes, radio buttons, check
' boxes, a tab control with two pages and a data grid. They are declared WithEvents so that
' handlers in the other part of this partial class can attach through Handles clauses.
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Lager_Auswertung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose (disposing True). A finalizer call
        ' passes False and skips managed objects. The Nothing check covers a form whose container
        ' was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last, so the base form releases its own resources after this form's
        ' components are gone.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields re-wire their handlers automatically when a field is reassigned, which
    ''' keeps event handling tied to the current control instance.
    ''' </summary>
    Friend WithEvents SortierenNach As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Reihenfolge As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpEkWahl As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkBestandZuDatum As System.Windows.Forms.CheckBox
    Friend WithEvents radioEkArt_abgewertet As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radioEkArt_günstig As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radioEkArt_Artikel As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbx_Buchungsdatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tabDrucken As System.Windows.Forms.TabControl
    Friend WithEvents tabEingrenzung As System.Windows.Forms.TabPage
    Friend WithEvents tabDatenVorschau As System.Windows.Forms.TabPage
    Friend WithEvents grdDruckDaten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents lableDatum As System.Windows.Forms.Label
    Friend WithEvents BisDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents VonDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents Zeitraum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents tbxBestand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cbx_BestandBool As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblVonBestand As System.Windows.Forms.Label
    Friend WithEvents cbx_BisLager As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cbx_VonLager As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnExcel As Quatero.Controls.EvrovanButton
    Friend WithEvents chkOhneDetails As System.Windows.Forms.CheckBox
    Friend WithEvents chkZusammenfassenNachKommission As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cbxKommission As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblKommissionDruck As System.Windows.Forms.Label
    Friend WithEvents chkOhneBestand As System.Windows.Forms.CheckBox

End Class
