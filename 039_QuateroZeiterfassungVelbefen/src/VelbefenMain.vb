' Declares the state of a Windows Forms window derived from EvrovanForm: data grids, binding
' navigators and BindingSource fields for KST, Personal, Baustellendaten, AZModell, Tagesabw and
' Wochenint, plus buttons, a context menu and nine BackgroundWorker fields for loading, import and
' export. Every control is a Friend WithEvents field. Any handler declared with Handles on one of
' them is attached when the field is assigned and detached from the old object when it is
' replaced. The window also holds connection strings, three scope flags and three automation flags
' that are read from stored defaults when it is constructed.
Imports System.Data.OleDb
Imports Quatero.Basis.Datenbank

''' <summary>
''' Hauptfenster zur Anmeldung beim Zeiterfassungssystem
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VelbefenMain
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach these BindingSource fields, not just this
    ''' class. Replacing one of them at runtime rewires its Handles-based events to the new object.
    ''' </summary>
    Friend WithEvents BS_KST As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Personal As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Baustellendaten As System.Windows.Forms.BindingSource
    Friend WithEvents BS_KSTAlle As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Four TabPage fields are declared: ProjektRegiedatTab, PersonalTab, KostenstellenTab and
    ''' ArbeitszeitModellTab. Each page groups its own grids and navigators in the fields that
    ''' follow it.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ProjektRegiedatTab As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    ''' <summary>
    ''' BindingNavigator-derived controls only move through, count or add rows of whatever
    ''' BindingSource they are attached to. Their count labels and separators are declared alongside
    ''' them.
    ''' </summary>
    Friend WithEvents BN_KstAlle As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddKst As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents GridKst As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents BN_KSTAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DelKST As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents GridKstAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BN_Personal As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddPersonal As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents GridPersonal As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanGroupBox4 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents BN_Baustellen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAddBaustellendaten As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BaustellenDatenLoeschen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents GridBaustelle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents CBÜbertragAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents lblKeineZugangsdaten As Quatero.Controls.evrovanLabel
    Friend WithEvents cmdEinstellungen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdImport As Quatero.Controls.EvrovanButton
    Friend WithEvents Export As Quatero.Controls.EvrovanButton
    Friend WithEvents PersonalLoeschen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExpKostenstelle As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExpPersonal As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' RegieMenuItem and ProjektMenuItem are the two menu entries declared for this strip. Their
    ''' names match the two export workers BWExportRegie and BWExportProjekt.
    ''' </summary>
    Friend WithEvents RegieProjektdatenContextMenue As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RegieMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjektMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' BackgroundWorker raises DoWork on a thread-pool thread, so controls and BindingSources must
    ''' not be touched there. Grid updates belong in ProgressChanged or RunWorkerCompleted, which
    ''' run on the UI thread when the worker was started from it. Calling RunWorkerAsync while
    ''' IsBusy is True throws InvalidOperationException, so each worker can run only one job at a
    ''' time.
    ''' </summary>
    Friend WithEvents BWExportRegie As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWExportProjekt As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWImport As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWExportClick As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWImportClick As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' There is one worker per data set (Baustellendaten, Personal, KST, KSTAlle). Each load can
    ''' therefore run independently of the others, as long as the same worker is not restarted while
    ''' it is busy.
    ''' </summary>
    Friend WithEvents BWGetBaustellendaten As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWGetPersonal As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWGetKST As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWKSTAlle As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnDatensätzeAkt As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnAktualisierenBSDaten As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PersonalTab As System.Windows.Forms.TabPage
    Friend WithEvents KostenstellenTab As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ArbeitszeitModellTab As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents gbTagesAbw As System.Windows.Forms.GroupBox
    Friend WithEvents gbWochenabw As System.Windows.Forms.GroupBox
    Friend WithEvents gbAZModell As System.Windows.Forms.GroupBox
    Friend WithEvents GridAZModell As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BN_AZModelle As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AZModellAdd As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents AZModellDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AZModellRefresh As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These three BindingSources back the AZModell, Tagesabw and Wochenint grids, each with its
    ''' own navigator, add button and refresh button.
    ''' </summary>
    Friend WithEvents BS_AZModell As System.Windows.Forms.BindingSource
    Friend WithEvents BN_Tagesabw As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BS_Tagesabw As System.Windows.Forms.BindingSource
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TagesabwAdd As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TagesabwRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridTagesabw As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BN_Wochenint As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BS_Wochenint As System.Windows.Forms.BindingSource
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WochenintAdd As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WochenintRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridWochenint As Quatero.Controls.EvrovanDataGridView
    ''' <summary>
    ''' These three workers load the data sets of the ArbeitszeitModell tab, one worker per data
    ''' set. They follow the same single-job-at-a-time rule as the other workers.
    ''' </summary>
    Friend WithEvents BWGetAZModelle As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWGetWochenint As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWGetTagesint As System.ComponentModel.BackgroundWorker

    'Import Export
    ''' <summary>
    ''' Shared, so every open instance of this window reads and writes the same value. Setting
    ''' it in one window changes it for all others.
    ''' </summary>
    Public Shared ConnString As String
    ''' <summary>
    ''' This field starts at 0, which is also the index of the first grid row. The default value
    ''' therefore can't be told apart from a real selection of that row.
    ''' </summary>
    Private rowIndex As Integer
    Private PersonalNr As Integer
    ''' <summary>
    ''' Variable um Verbindung zur Datenbank von Velbefen aufzubauen
    ''' </summary>
    Public ConnectionStringAccess As String

    ''' <summary>
    ''' Starts as Nothing until it is assigned. Because it is Private, only members of this class
    ''' can set it.
    ''' </summary>
    Private objWaitDialog As ImExportWarteFeld
    ''' <summary>
    ''' BaustellendatenOnly, KSTOnly and PersonalOnly are auto-implemented and start as False until
    ''' a caller sets them, for example before the window is shown.
    ''' </summary>
    Public Property BaustellendatenOnly As Boolean
    Public Property KSTOnly As Boolean
    Public Property PersonalOnly As Boolean
    ''' <summary>
    ''' These initializers run once for each new instance during construction. The stored default is
    ''' read with fallback False, so a missing setting turns the automatic export off. A later
    ''' change to the stored default does not reach an already open window unless this property is
    ''' set again.
    ''' </summary>
    Public Property AutomRegieExport As Boolean = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("automatischerRegieExport", False)
    Public Property AutomProjektExport As Boolean = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("automatischerProjektExport", False)
    ''' <summary>
    ''' AutomImport is read the same way as the export flags, from its own default key, and also
    ''' falls back to False.
    ''' </summary>
    Public Property AutomImport As Boolean = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("automatischerZFImport", False)
    ''' <summary>
    ''' Private and Nothing until assigned. Unlike the Shared ConnString, this field belongs to a
    ''' single window instance.
    ''' </summary>
    Private VelbefenConnection As ZeitErfVelbefenConnect

End Class
