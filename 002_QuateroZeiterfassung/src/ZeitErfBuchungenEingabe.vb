' Designer-side part of a data-entry form built on EvrovanForm, declaring its controls and the
' private fields holding the parent form, a data object, an ID, type strings, lookup tables and a
' warning date. The container behind the form's components is released on dispose before the base
' form cleans itself up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZeitErfBuchungenEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is disposed only on explicit disposal, not on the finalizer
        ' path, and the null check covers forms whose designer never created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed on every path, including when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtTag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbKolonnen As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents lblKolonne As Quatero.Controls.evrovanLabel
    ''' <summary>
    ''' Unlike the neighbouring fields, these use plain Windows Forms types, so members that only
    ''' the Quatero controls provide are not available on them.
    ''' </summary>
    Friend WithEvents lblAusloese As System.Windows.Forms.Label
    Friend WithEvents cmbAusloese As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents lblAusstattung As Quatero.Controls.evrovanLabel
    ''' <summary>
    ''' These three text boxes are also plain Windows Forms controls rather than Quatero ones.
    ''' </summary>
    Friend WithEvents txtKSTBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents txtLABezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents txtMKName As System.Windows.Forms.TextBox
    Friend WithEvents EvrovanButton1 As Quatero.Controls.EvrovanButton

    Private frmParent As ZeitErfBuchungen
    Private frmData As Object
    Private m_ZeitErfMain As ZeitErfMain
    Private intID As Integer
    Private strArt As String
    Private strProjektNr As String
    Private strKST As String

    Private objFeiertage As Feiertag

    Private m_ProjektDataTable As DataTable
    Private m_MitarbeiterDataTable As DataTable
    Private m_KolonnenDataTable As DataTable
    Private m_LohnartDataTable As DataTable
    Private m_KSTDataTable As DataTable
    Private m_AusloeseDataTable As DataTable

    Private dtDatumWarnung As Date

    Private objZEBUKKA As ZeitErfBuchenUrlaubKrankKSTAbfrage

End Class
