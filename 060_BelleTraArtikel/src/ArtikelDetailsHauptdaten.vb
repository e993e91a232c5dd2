Imports BelleTra.Artikel.Daten
Imports lorreZo
Imports Quatero.Basis
Imports Belletra.Basis.Data.Datenhaltung
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Belletra.Reservierung
Imports Belletra.Faktura.Access

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ArtikelDetailsHauptdaten
    Inherits EvrovanForm
    Implements IArtikelDetailForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents labelEinband As Label
    Friend WithEvents txtEinband As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbVerlagOrg As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblVerlag As Label
    Friend WithEvents cmd_VerlageBearbeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents labelVerlag As Label
    Friend WithEvents cmbVerlagszusammenschluss As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblAuslieferung As Label
    Friend WithEvents cmbAuslieferung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents imgVKBLockiert As Quatero.Controls.EvrovanButton
    Friend WithEvents Label3 As Label
    Friend WithEvents txtArtikelident As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_ISBNFormatiert As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDispo_Bemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbMengenEinheit As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_Verplant_Abo As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_Verplant_Normal As Quatero.Controls.EvrovanTextBox

#Region "Globale Variablen"

    ''' <summary>
    ''' Das Artikelobjekt
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Artikel As Artikel

    Private m_MainForm As ArtikelMain

    ''' <summary>
    ''' Funktionsaufrufe der Detailansichten zuordnen zur Artikel-ID
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Funktionsaufrufe As Dictionary(Of Integer, String)

    ''' <summary>
    ''' Datatable zur Steuerung der Warengruppen
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dtWarGr As DataTable

    ''' <summary>
    ''' Datatable zur Steuerung der Warengruppenindex
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dtWarGrIndex As DataTable

    ''' <summary>
    ''' Datatable zur Übergabe der Bestellt-Kennzeichnung an den Artikel
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dtBestellt As DataTable

    Private m_BeimLaden As Boolean

    Private m_Zusammenschluss As String

    Private m_Auslieferung As String

    ''' <summary>
    ''' der alte Verkaufspreis vor kopieren der Lieferantendaten
    ''' </summary>
    ''' <remarks></remarks>
    Private Property OldVK As Double

    ''' <summary>
    ''' gibt an, ob der VK manuell gesetzt wurde
    ''' </summary>
    ''' <remarks></remarks>
    Private Property VKManuellgesetzt As Boolean

    Private m_loadVerlagOrgSource As Boolean

    Private m_loadVerlagSource As Boolean

    Private Property SqlRe As SqlConnectResult

#End Region

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only disposed when called through Dispose(), not from the finalizer,
        ' because other managed objects may already have been collected during finalization.
        ' components can stay Nothing when no component needed it, and the check avoids a
        ' NullReferenceException in that case.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' The base call must run on both paths, whatever disposing is, or the form's window handle
        ' and the controls in its collection are not released.
        MyBase.Dispose(disposing)
    End Sub

End Class
