' Defines a combo box column whose cells edit through DataGridViewMultiColumnComboEditingControl,
' with the drop-down column widths kept on the column. When a cell starts editing, it hands the
' control a reference to itself and its column's width array. Text that fails to parse is kept as
' the cell value instead of raising an error.
Imports System.Windows.Forms

Public Class DataGridViewMultiColumnComboColumn
    Inherits DataGridViewComboBoxColumn

    Private m_DropColumnsWidth() As Integer
    Private WithEvents m_DataGridView As DataGridView

    ''' <summary>
    ''' The clone receives the same array object, so changing an element through one column also
    ''' changes it for the other.
    ''' </summary>
    Public Overrides Function Clone() As Object
        'Clone the column, copying all common properties 
        'through a call to the base class. 
        Dim col As DataGridViewMultiColumnComboColumn = CType(MyBase.Clone(), DataGridViewMultiColumnComboColumn)

        'Copy the DropDownColumnsWidth array of integers. 
        col.m_DropColumnsWidth = Me.m_DropColumnsWidth

        Return col
    End Function

    Public Sub New()
        'We begin from the DataGridViewComboBoxColumn's constructor 
        MyBase.New()
        'Set the default CellTemplate 
        Me.CellTemplate = New DataGridViewMultiColumnComboCell()
        m_DataGridView = Me.DataGridView
    End Sub

    Public Property DropDownColumnsWidth() As Integer()
        Get
            Return Me.m_DropColumnsWidth
        End Get
        Set(ByVal value As Integer())
            Me.m_DropColumnsWidth = value
        End Set
    End Property

    Private _EvrovanMouseWheelEnabled As Boolean = True
    Public Property EvrovanMouseWheelEnabled() As Boolean
        Get
            Return _EvrovanMouseWheelEnabled
        End Get
        Set(ByVal value As Boolean)
            _EvrovanMouseWheelEnabled = value
        End Set
    End Property

End Class

Public Class DataGridViewMultiColumnComboCell
    Inherits DataGridViewComboBoxCell

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' A FormatException from the base parse, such as for text that matches no list item, returns
    ''' the formatted value itself as the cell value; other exceptions still propagate.
    ''' </summary>
    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
        Try
            Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
        Catch fx As FormatException
            Return formattedValue
        End Try
    End Function


    ''' <summary>
    ''' The grid creates an editing control of this type, which InitializeEditingControl then casts.
    ''' </summary>
    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(DataGridViewMultiColumnComboEditingControl)
        End Get
    End Property

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        'Set the value of the editing control to the current cell value.
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)

        Dim control As DataGridViewMultiColumnComboEditingControl = _
            TryCast(Me.DataGridView.EditingControl, DataGridViewMultiColumnComboEditingControl)
        ' The owning column must be a DataGridViewMultiColumnComboColumn, or the cast below raises
        ' InvalidCastException.
        control.ownerCell = Me

        'Pass the information about the width of the DropDown 
        'columns to the editing control. 
        control.DropDownColumnsWidth = _
          (CType(Me.DataGridView.Columns(Me.ColumnIndex), DataGridViewMultiColumnComboColumn)).DropDownColumnsWidth
    End Sub


End Class
