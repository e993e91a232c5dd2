' Declares the fields of a designer-generated settings form for cash registers, which inherits
' VorgabeForm. Most fields are Vorgabe check boxes, text boxes and combo boxes, with plain labels
' between them. A data grid paired with a binding navigator holds a list of registers. Because the
' class is Partial, these declarations merge with the form's other partial declarations into one
' type. Two Private fields at the end hold state that is not a control: a database connect result
' and a BonArten value.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Forms
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Kasse_Einstellungen
    Inherits VorgabeForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets Handles clauses bind to its control's events, and assigning a new
    ''' instance to the field moves those bindings to that instance. Friend scope makes the controls
    ''' reachable from anywhere in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents VorgabeCheckBox28 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox27 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox26 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox37 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox35 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox34 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox12 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cbxLehrmittelGutscheinMWST As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cbxKasse_MwstGutschein As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents VorgabeCheckBox39 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox38 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox36 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox33 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox32 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeTextBox11 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents VorgabeCheckBox31 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents chkKasse_AnfangGetrennt As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox30 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbxBankdateiVerwendungszweck As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox10 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents VorgabeCheckBox29 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbxDisplayTyp As Quatero.Basis.Vorgaben.VorgabeComboBox
    ''' <summary>
    ''' The grid and the navigator use the Quatero.Controls types rather than the framework's own
    ''' DataGridView and BindingNavigator.
    ''' </summary>
    Friend WithEvents grdKassen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bnavKasse As Quatero.Controls.EvrovanBindingNavigator
    ''' <summary>
    ''' These toolstrip items follow the standard BindingNavigator set: add, delete, first,
    ''' previous, position, next and last, with a count label and separators between the groups.
    ''' </summary>
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cbxDruckerAnSchnittstelle As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents VorgabeTextBox13 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox

    ''' <summary>
    ''' Dim at class level declares a Private field, so only this class can see it. It lacks
    ''' WithEvents, so Handles clauses cannot bind to it.
    ''' </summary>
    Dim SqlreKassen As Quatero.Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' This field is Private like the one above, and it holds the default value of BonArten until
    ''' something assigns it.
    ''' </summary>
    Dim eBonarten As BonArten
End Class
