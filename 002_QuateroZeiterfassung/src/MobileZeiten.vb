' Designer-side part of a partial form class deriving from EvrovanForm. It declares the component
' container, three controls, and private fields for dates, DataTables, a provider, dialogs and a
' filter date range, which other parts of the class use. It also overrides Dispose so the
' component container is released before the base form's cleanup runs.
Imports Quatero.Basis.Datenbank
Imports System.Drawing.Drawing2D
Imports Quatero.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.MobileZeiterfassungApp.Allgemein
Imports Quatero.MobileZeiterfassungApp.Allgemein.Datensynchronisation
Imports Quatero.MobileZeiterfassungApp.Starter
Imports Quatero.Basis.Registry
Imports Quatero.Basis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MobileZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAppZeitenAbrufen As System.Windows.Forms.Button
    Friend WithEvents lblLastImportTime As System.Windows.Forms.Label
    Friend WithEvents tslFilterAnz As System.Windows.Forms.ToolStripLabel

#Region "Mobile"

    ''' <summary>
    ''' Shared, so every instance of this form refers to the same object.
    ''' </summary>
    Private Shared m_MobileZeiten As ZeitErfMain
    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to this provider, and assigning
    ''' a new object moves those handlers to it.
    ''' </summary>
    Private WithEvents MobileZEProvider As ZFAppAustauschProvider
    Private Popup As Quatero.Basis.Forms.PopUp

    Private DateMonth As Date
    Private TDDateMonth As Date


    Private dtDate As Date
    Private TDdtDate As Date

    Private dtSollIst As DataTable
    Private TDdtSollIst As DataTable

    Private objTagesdetails As Tagesdetails

    Private VelbefenConString As String

    Private objWaitDialog As ImExportWarteFeld
    Private intCountDataBeforeImport As Integer
    Private SqlRe As SqlConnectResult


    ' Variable für Tagesfilter
    ' für Schnellfilter
    ' anpassen Datum
    ' DateFilter
    Private FilterDateBeginn As Date
    ''' <summary>
    ''' Nothing here enforces that the start date precedes the end date.
    ''' </summary>
    Private FilterDateEnde As Date
    ' Tagesgenaue Filter

#End Region

    'EvrovanForm overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only disposed on an explicit Dispose call, since disposing is False
        ' during finalization, and only if one was ever assigned.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form always does its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
