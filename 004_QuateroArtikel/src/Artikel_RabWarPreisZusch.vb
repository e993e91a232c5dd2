' Declares the designer-side part of a settings form derived from VorgabeForm: its toolstrip
' labels, navigator, split container, dealer grid control, grid columns, search box and buttons,
' plus private fields that record which table is being edited, the result of a uniqueness test,
' the current HKZ and price group, and the remembered tab position and width. Dispose releases the
' designer's component container before handing off to the base form's cleanup.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports System.Data.SqlClient
Imports Quatero.Basis.DataSets
Imports Quatero.Artikel.Makrobearbeitung
Imports Quatero.Artikel.Suchen
Imports Quatero.Controls
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Artikel_RabWarPreisZusch
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not during finalization, and
        ' components stays Nothing when no container-owned components were created, so both
        ' conditions are needed.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the inherited form always releases its own
        ' resources, whether or not a container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control field lets methods of this class bind to the control's events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bNavRundung As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel7 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctlHändlerGrid As Quatero.Artikel.Suchen.EvrovanHändlerCtrl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents splitArtikel_RabWarPreis As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' KalkulationsArt and Rundung are combo box columns, so their cells pick from a list instead
    ''' of taking free text like the neighbouring text box columns.
    ''' </summary>
    Friend WithEvents KalkulationsArt As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Rundung As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents KalkulationsSpanne As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tolleranz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnRabGruppeFilter As Quatero.Controls.EvrovanButton
    Friend WithEvents lblSuchen As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxRabGrpSuchen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Zu_Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zu_Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zu_AuftragZuschlag As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zu_Lohn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zu_Regie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnExcel As Quatero.Controls.EvrovanButton
    Friend WithEvents btnArtikelBereinigen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMarkieren As Quatero.Controls.EvrovanButton

    ' hier wird vermerkt, welche Tabelle aktuell bearbeitet wird
    Private m_BearbeitungsArt As BearbeitungsArt

    ' Ergebnis des Eindeutigkeitstests
    Private m_grdDataSQLRe As SqlConnectResult

    ' Aktueller Stand des HKZ
    Private m_HKZ As String

    ' aktuell ausgewählte Preisgruppe
    Private m_PreisGruppe As String
    ''' <summary>
    ''' Dim at class level makes this field Private like the ones above; as a Boolean it starts as
    ''' False.
    ''' </summary>
    Dim m_BeimStart As Boolean


    Dim m_EkPreiseNeuberechnen As Boolean

    ' merkt sich die letzte Linke position und die letzte Breite des Tabcontrols um sicher zu stellen, dass beim Tab anklicken kein Flackern enstehet sowie alle tabs
    ' sicher gesetzt werden
    Dim m_MerkeBreiteTab As Integer
    Dim m_MerkeLinksTab As Integer

End Class
