' Provides a DataGridView date column whose cells hold DateTime values and are edited in an
' evrovanDataGridDatumEingabe control. The column classes pass a date cell as their template, and
' the grid creates the editing control named by the cell's EditType. When editing starts, the cell
' copies its value into that control as text. When editing ends, the cell turns the text back into
' a date through UtilString.FormatAsDate. The DefaultLeer pair works the same way, except that new
' rows start empty instead of with today's date.
Option Strict On
Option Explicit On

Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports System.Windows.Forms

''' <summary>
''' Grid cell that stores DateTime values and is edited through an evrovanDataGridDatumEingabe
''' control.
''' </summary>
Public Class evrovanDataGridDatumBox
    Inherits DataGridViewTextBoxCell
    ''' <summary>
    ''' Turns the edited text back into the cell value, passing today as the reference date to
    ''' UtilString.FormatAsDate.
    ''' </summary>
    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
        Return UtilString.FormatAsDate(CStr(formattedValue), System.DateTime.Today, True, True)
    End Function

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' The base call comes first; the guards then skip the text copy when the cell is not in a
        ' grid, the grid has no rows, or the cell has no row index yet.
        If Not DataGridView Is Nothing Then
            If DataGridView.RowCount > 0 Then
                If Me.RowIndex >= 0 Then
                    ' The cast relies on EditType below, which makes the grid create an
                    ' evrovanDataGridDatumEingabe.
                    Dim mgdeCell As evrovanDataGridDatumEingabe = CType(DataGridView.EditingControl, evrovanDataGridDatumEingabe)
                    ' A database null becomes an empty box rather than text produced from DBNull.
                    If IsDBNull(Me.Value) Then
                        mgdeCell.Text = ""
                    Else
                        mgdeCell.Text = CStr(Me.Value)
                    End If
                    ' Matches the editor's height to the row so that it covers the cell exactly.
                    mgdeCell.Height = DataGridView.Rows(Me.RowIndex).Height
                End If
            End If
        End If
    End Sub

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(evrovanDataGridDatumEingabe)
        End Get
    End Property

    ''' <summary>
    ''' Tells the grid to store and convert cell values as DateTime.
    ''' </summary>
    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            Return GetType(System.DateTime)
        End Get
    End Property

    ''' <summary>
    ''' The new-row placeholder shows today's date.
    ''' </summary>
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            'Use the current date
            Return System.DateTime.Today
        End Get
    End Property
End Class


Public Class evrovanDataGridDatumAnzeige
    Inherits DataGridViewColumn
    Public Sub New()
        ' The constructor's cell becomes the CellTemplate, so every cell the column adds is an
        ' evrovanDataGridDatumBox.
        MyBase.New(New evrovanDataGridDatumBox())
    End Sub

    Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewCell)
            ' Nothing passes through; any other template must be a type that
            ' evrovanDataGridDatumBox can be assigned to, or InvalidCastException is thrown.
            If Not value Is Nothing AndAlso Not value.GetType().IsAssignableFrom(GetType(evrovanDataGridDatumBox)) Then
                Throw New InvalidCastException("Must be a ctlGridViewDatumBox")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property
End Class

Public Class evrovanDataGridDatumBoxDefaultLeer
    Inherits evrovanDataGridDatumBox

    ''' <summary>
    ''' Returning Nothing leaves the new-row cell blank instead of filling in today's date.
    ''' </summary>
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            Return Nothing
        End Get
    End Property
End Class

''' <summary>
''' Column counterpart that creates evrovanDataGridDatumBoxDefaultLeer cells.
''' </summary>
Public Class evrovanDataGridDatumAnzeigeDefaultLeer
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New evrovanDataGridDatumBoxDefaultLeer())
    End Sub

    Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewCell)
            ' A template passes when its type is evrovanDataGridDatumBoxDefaultLeer or one of its
            ' base types, so a plain evrovanDataGridDatumBox is accepted and a subclass of
            ' evrovanDataGridDatumBoxDefaultLeer is rejected.
            If Not value Is Nothing AndAlso Not value.GetType().IsAssignableFrom(GetType(evrovanDataGridDatumBoxDefaultLeer)) Then
                Throw New InvalidCastException("Must be a evrovanDataGridDatumBoxDefaultLeer")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property
End Class
