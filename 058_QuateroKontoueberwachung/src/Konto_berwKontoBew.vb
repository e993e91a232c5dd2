' Declares one part of the partial form class KontoüberwKontoBew, a Windows Forms dialog derived
' from EvrovanForm. It holds the form's controls plus a few private fields for database connection
' results, lines of text and an initialization flag. The DesignerGenerated attribute marks the
' class as managed by the Windows Forms designer.
Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KontoüberwKontoBew
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Является обязательной для конструктора форм Windows Forms.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Handles clause in the class attach to these controls, and
    ''' assigning a new control to one of these fields moves its handlers to the new control.
    ''' </summary>
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtBetragVon As EvrovanTextBox
    Friend WithEvents chkVorzeichenNachNummer As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chkFesteWährung As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmbFesteWährung As EvrovanComboBox
    Friend WithEvents grdVorzeichenNummern As EvrovanDataGridView
    Friend WithEvents bsVorzNummern As System.Windows.Forms.BindingSource
    Friend WithEvents bNavVorzNummern As EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorAddItem As EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As EvrovanSmallToolStripButton
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProfilID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box column rejects cell values that are not among its items, and the grid raises its
    ''' DataError event for them.
    ''' </summary>
    Friend WithEvents colVorzeichen As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtFormatDatum As EvrovanTextBox
    Friend WithEvents lblFormatDatum As System.Windows.Forms.Label
    Friend WithEvents txtFormatBetrag As EvrovanTextBox
    Friend WithEvents lblFormatBetrag As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnExcel As EvrovanButton
    ''' <summary>
    ''' Each group from VZ3 to VZ6 pairs a combo box with a Von and a Bis text box, and only the
    ''' number changes between groups.
    ''' </summary>
    Friend WithEvents txtVZ4Bis As EvrovanTextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtVZ4Von As EvrovanTextBox
    Friend WithEvents cmbVZ4 As EvrovanComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtVZ6Bis As EvrovanTextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtVZ6Von As EvrovanTextBox
    Friend WithEvents cmbVZ6 As EvrovanComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtVZ5Bis As EvrovanTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtVZ5Von As EvrovanTextBox
    Friend WithEvents cmbVZ5 As EvrovanComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtVZ3Bis As EvrovanTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtVZ3Von As EvrovanTextBox
    Friend WithEvents cmbVZ3 As EvrovanComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label

    ''' <summary>
    ''' Dim at class level declares Private fields, so these three results and the fields below are
    ''' visible only inside this class.
    ''' </summary>
    Dim m_SqlRe As Basis.Datenbank.SqlConnectResult
    Dim m_SqlReZuord As Basis.Datenbank.SqlConnectResult
    Dim m_SqlReVorzNummern As Basis.Datenbank.SqlConnectResult

    ''' <summary>
    ''' Stays Nothing until an array is assigned, so reads must handle that case.
    ''' </summary>
    Dim m_FileZeilen() As String
    ''' <summary>
    ''' Starts as False, the Boolean default.
    ''' </summary>
    Dim Init As Boolean
End Class
