Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Docbox.Allgemein
Imports Quatero.FiBu
Imports Quatero.Dokumente.Daten

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Debiuebersicht
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents SplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents bsRech As System.Windows.Forms.BindingSource
    Friend WithEvents FormHolderBuchen As Quatero.Controls.SubFormHolder
    Friend WithEvents btnKunde As System.Windows.Forms.Button
    Friend WithEvents btnMenue As Quatero.Controls.EvrovanButton
    Friend WithEvents grdOPsFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFälligAm As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtMahngebühr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtGewährleist and txtGewährleistung further below are two separate controls whose names
    ''' differ only by a suffix, so check which one a handler or binding uses before renaming
    ''' either.
    ''' </summary>
    Friend WithEvents txtGewährleist As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtSicherheit As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents PanelDebitorDetails As System.Windows.Forms.Panel
    Friend WithEvents grpSicherheiten As System.Windows.Forms.GroupBox
    Friend WithEvents txtGewährleistung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtVertragende As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtVertragbeginn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtBürgschaft As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents grpStatistik As System.Windows.Forms.GroupBox
    Friend WithEvents txtFremdleistung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtSonderwartung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtWartung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtLohn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtMaterial As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents grdBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnFunktionen2 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnRefreshData As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkMahnen As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents btnAnlegenKey As Quatero.Controls.EvrovanButton
    Friend WithEvents txtMahnstufe As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblMS As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtBIC As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtIBAN As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRechBetragNetto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents btnMahnungDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents lblGoBD As System.Windows.Forms.Label

    '***************************************************************
    '* Kopfdaten der Ansicht
    '***************************************************************
    ''' <summary>
    ''' Enthält eventuell gültigen Set der letzten
    ''' gewünschten Debitorenliste. Durch die
    ''' Benutzung von SharedVariables, kann eine
    ''' Veränderung des Filters in der OP-Liste
    ''' einer Adresse, welche das Debitorenmodul
    ''' aufruft, auch in der Debiuebersicht gelten.
    ''' </summary>
    Private Shared s_Filter As DebiGetOPFilter

    Private m_RechNr As String ' Rechnungsnummer der angezeigten Rechnung
    Private m_SelRechNr As String ' Markierte Rechnungsnummer, welche der RechNr entspricht

    ''' <summary>
    ''' Hier wird die Kdnr aufgehoben, welcher aktuell verwendet wird, so lange die Daten
    ''' für die im KdNr Kopffeld eingegebene nicht bereitgestellt wurden und das entsprechende
    ''' Event KdNr_Validated ausgelöst wurde.
    ''' </summary>
    Private m_BackupKdNr As Integer

    ''' <summary>
    ''' This is kept as a String while m_BackupKdNr is an Integer; with Option Strict On the two
    ''' cannot be compared or assigned to each other without an explicit conversion.
    ''' </summary>
    Private m_BackupVorgNr As String

    ''' <summary>
    ''' Wenn eine KdNr angegeben wurde, welche nicht exisitiert, so wird in der
    ''' Kdübersicht eine ungenaue Suche ausgeführt. Wurde dabei nur ein Datensatz
    ''' gefunden, so wird dieser sofort angezeigt. Wenn der User den angezeigten
    ''' Datensatz jedoch ändert, so muss nun inm Tab "KdÜbersicht" die Meldung
    ''' erscheinen, welche bei einer "nromalen" Suche auch erscheint, falls der
    ''' Servier zwar keine passenden Datensätze findet, aber der Suchbegriff der
    ''' Anwendung zumindest eine Suche erlaubt.
    ''' </summary>
    Private m_UngenaueSuche As Boolean

    Private m_StatistikAnsicht As Boolean

    ''' <summary>
    ''' Unlike the Shared s_Filter, which is one value seen by every open instance of this form,
    ''' this filter belongs to this instance only, so changing it here leaves other windows
    ''' untouched.
    ''' </summary>
    Private m_Filter As DebiGetOPFilter

    '***************************************************************
    '* Datenverbingungen
    '***************************************************************
    Private SqlRe As SqlConnectResult
    Private SqlReBuch As SqlConnectResult

    Private _KdNrGeändertRunning As Boolean

End Class
