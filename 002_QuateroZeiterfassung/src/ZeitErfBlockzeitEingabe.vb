' Declares the designer-held part of a form derived from EvrovanForm, with fields for its group
' box, labels, text boxes, date inputs, combo boxes and buttons, plus form-level state. That state
' is a parent-form reference, an untyped data object, a ZeitErfMain reference, six DataTables and
' several time values. Controls are declared WithEvents so handlers elsewhere in the partial class
' can bind to them with Handles clauses.
Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZeitErfBlockzeitEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from a finalizer, and only if
        ' the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own cleanup is never skipped when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls directly, not just this
    ''' form.
    ''' </summary>
    Friend WithEvents GBZeitEingabe As EvrovanGroupBox
    Friend WithEvents EvrovanLabel13 As evrovanLabel
    Friend WithEvents cmbTyp As EvrovanComboBox
    Friend WithEvents EvrovanLabel12 As evrovanLabel
    Friend WithEvents txtBemerkung As EvrovanTextBox
    Friend WithEvents txtMulti As EvrovanTextBox
    Friend WithEvents txtLohn As EvrovanTextBox
    Friend WithEvents EvrovanLabel8 As evrovanLabel
    Friend WithEvents EvrovanLabel9 As evrovanLabel
    Friend WithEvents EvrovanLabel10 As evrovanLabel
    Friend WithEvents lblLohnAusloese As evrovanLabel
    Friend WithEvents txtStunden As EvrovanTextBox
    Friend WithEvents txtPause As EvrovanTextBox
    Friend WithEvents txtBis As EvrovanTextBox
    Friend WithEvents txtVon As EvrovanTextBox
    Friend WithEvents EvrovanLabel7 As evrovanLabel
    Friend WithEvents EvrovanLabel6 As evrovanLabel
    Friend WithEvents EvrovanLabel5 As evrovanLabel
    Friend WithEvents EvrovanLabel4 As evrovanLabel
    Friend WithEvents EvrovanLabel3 As evrovanLabel
    Friend WithEvents lblMitarbeiter As evrovanLabel
    Friend WithEvents EvrovanLabel1 As evrovanLabel
    Friend WithEvents cmdBuchen As EvrovanButton
    Friend WithEvents txtDatumVon As ctlDatumEingabe
    Friend WithEvents EvrovanLabel14 As evrovanLabel
    Friend WithEvents txtDatumBis As ctlDatumEingabe
    Friend WithEvents btnNeuAnlegen As EvrovanButton
    Friend WithEvents cmbÜstKat As EvrovanComboBox
    Friend WithEvents ÜstKat As evrovanLabel
    Friend WithEvents txtTag As EvrovanTextBox
    Friend WithEvents lblTag As evrovanLabel
    Friend WithEvents cmbMitarbeiter As EvrovanComboBoxJustInTime
    Friend WithEvents cmbProj As EvrovanComboBoxJustInTime
    Friend WithEvents cmbKolonne As EvrovanComboBoxJustInTime
    Friend WithEvents lblKolonne As evrovanLabel
    Friend WithEvents lblAusstattung As evrovanLabel
    Friend WithEvents cmbAusloese As EvrovanComboBoxJustInTime
    Friend WithEvents lblAusloese As System.Windows.Forms.Label
    Friend WithEvents cmbKST As EvrovanComboBoxJustInTime
    Friend WithEvents cmbLA As EvrovanComboBoxJustInTime
    Friend WithEvents txtMKName As TextBox
    Friend WithEvents txtKSTBezeichnung As TextBox
    Friend WithEvents txtLABezeichnung As TextBox
    Friend WithEvents EvrovanButton1 As EvrovanButton
    Friend WithEvents EvrovanButton2 As EvrovanButton

    ''' <summary>
    ''' Typed as ZeitErfBuchungen and left Nothing here, so code that uses it depends on it being
    ''' assigned first.
    ''' </summary>
    Private frmParent As ZeitErfBuchungen
    Dim frmData As Object
    Dim m_ZeitErfMain As ZeitErfMain

    ''' <summary>
    ''' Defaults to True until a caller sets it.
    ''' </summary>
    Public Property BuchungMitarbeiter As Boolean = True

    ''' <summary>
    ''' These tables start as Nothing and must be filled before anything reads them.
    ''' </summary>
    Dim m_ProjektDataTable As DataTable
    Dim m_MitarbeiterDataTable As DataTable
    Dim m_KolonneDataTable As DataTable
    Dim m_LohnartDataTable As DataTable
    Dim m_KSTDataTable As DataTable
    Dim m_AusloeseDataTable As DataTable
    ''' <summary>
    ''' Unassigned DateTime fields hold DateTime.MinValue, so comparisons before assignment run
    ''' against that value.
    ''' </summary>
    Dim dtDatumWarnung As DateTime
    Public Property cmbProjClick As DateTime
    Public Property cmbMitarbeiterClick As DateTime
    ''' <summary>
    ''' Starts at TimeSpan.Zero until assigned.
    ''' </summary>
    Public Property DblClickTime As TimeSpan
End Class
