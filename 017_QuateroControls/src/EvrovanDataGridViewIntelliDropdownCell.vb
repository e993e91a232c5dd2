' Provides a DataGridView column, cell and editing control that edit text through the IntelliSense
' text box and its drop-down. The column holds the drop-down settings and the two host callbacks.
' When editing starts, the cell copies those settings into the grid's editing control and points
' the control's callbacks at its own methods. Those methods add the column and row index and
' forward to the column, which invokes whatever callbacks the host assigned. The column also hooks
' the grid's CellPainting event to draw its own gradient header with caption and sort arrow.
Imports System.Windows.Forms
Imports System.ComponentModel

Imports Quatero.Basis.Datentypen

''' <summary>
''' Column whose cells are edited through the IntelliSense text box. It paints its own header
''' and passes the editing control's callbacks on to EvrovanTextChangedCallback and
''' EvrovanDataSourceNeededCallback.
''' </summary>
Public Class EvrovanDataGridViewIntelliDropDownColumn : Inherits DataGridViewColumn
    ''' <summary>
    ''' When True, the CellPainting handler replaces the default header drawing of this column; when
    ''' False the grid paints the header itself.
    ''' </summary>
    Public Property EvrovanColumnHeaderColored As Boolean = True
    Public Property EvrovanDropDownYPosition As Integer = 0
    Public Property EvrovanDropDownHeight As Integer
    Public Property EvrovanDropDownWidth As Integer
    Public Property EvrovanShowDropDownOnKeyDown As Boolean = True
    ''' <summary>
    ''' One drop-down instance per column, created with the column; InitializeEditingControl hands
    ''' this same object to the editing control for every cell of the column.
    ''' </summary>
    Public Property EvrovanIntelliDropDown As EvrovanIntelliSenseDropDown = New EvrovanIntelliSenseDropDown
    Public Delegate Sub DelTextInCellChanged(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer, ByVal SelectedText As String, ByVal SelectedRowData As System.Collections.Generic.List(Of Object))
    ''' <summary>
    ''' DataSource is ByRef so the handler can assign the table; the assignment travels back through
    ''' RaiseDataSourceNeededCallback and the cell's DataSourceNeeded to the editing control that
    ''' asked.
    ''' </summary>
    Public Delegate Sub DelDataSourceNeeded(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer, ByVal TabIndex As Integer, ByRef DataSource As DataTable)
    Public Property EvrovanTextChangedCallback As DelTextInCellChanged
    Public Property EvrovanDataSourceNeededCallback As DelDataSourceNeeded

    Public Sub New()
        MyBase.New(New EvrovanDataGridViewIntelliDropDownCell)
        ' Automatic sorting lets a header click sort the grid; the header painting below then
        ' draws the arrow for the sort order.
        Me.SortMode = DataGridViewColumnSortMode.Automatic
    End Sub
    ''' <summary>
    ''' Read by InitializeEditingControl each time editing starts; -1 is the default.
    ''' </summary>
    Public Property EvrovanMaxInputLength As Integer = -1
    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            If value IsNot Nothing AndAlso _
                Not value.GetType().IsAssignableFrom(GetType(EvrovanDataGridViewIntelliDropDownCell)) Then
                Throw New InvalidCastException("Must be a EvrovanDataGridViewIntelliDropDownCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

    ''' <summary>
    ''' Does nothing when no callback is assigned, so the host may leave it unset.
    ''' </summary>
    Public Sub RaiseTextCangedCallback(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer, ByVal SelectedText As String, ByVal SelectedRowData As System.Collections.Generic.List(Of Object))
        If Not EvrovanTextChangedCallback Is Nothing Then
            EvrovanTextChangedCallback.Invoke(ColumnIndex, RowIndex, SelectedText, SelectedRowData)
        End If
    End Sub
    Public Sub RaiseDataSourceNeededCallback(ByVal ColumnIndex As Integer, ByVal RowIndex As Integer, ByVal TabIndex As Integer, ByRef DataSource As DataTable)
        If Not EvrovanDataSourceNeededCallback Is Nothing Then
            EvrovanDataSourceNeededCallback.Invoke(ColumnIndex, RowIndex, TabIndex, DataSource)
        End If
    End Sub

    Private WithEvents _ParentDataGridView As DataGridView
    Protected Overrides Sub OnDataGridViewChanged()
        MyBase.OnDataGridViewChanged()
        ' Assigning the WithEvents field moves the CellPainting handler to the new grid; when the
        ' column is removed the grid is Nothing and the handler is detached.
        Me._ParentDataGridView = Me.DataGridView
    End Sub
    Private Sub _ParentDataGridView_CellPainting(ByVal sender As Object, _
                                                 ByVal e As DataGridViewCellPaintingEventArgs) _
                                                 Handles _ParentDataGridView.CellPainting
        ' Row index -1 is the header row, so only this column's header cell is painted here; data
        ' cells keep the default painting.
        If Me.EvrovanColumnHeaderColored _
           AndAlso e.RowIndex = -1 _
           AndAlso e.ColumnIndex <> -1 _
           AndAlso e.ColumnIndex = Me.Index Then

            ' Width and height are reduced by 1 so the gray DrawRectangle border stays inside the
            ' cell bounds.
            Dim boundsRect As New Rectangle(e.CellBounds.X, _
                                             e.CellBounds.Y, _
                                             e.CellBounds.Width - 1, _
                                             e.CellBounds.Height - 1)
            Dim linearBrush As New Drawing2D.LinearGradientBrush(boundsRect, _
                                                                 Color.LightYellow, _
                                                                 Color.Orange, _
                                                                 Drawing2D.LinearGradientMode.Vertical)

            e.Graphics.FillRectangle(linearBrush, boundsRect)
            e.Graphics.DrawRectangle(Pens.Gray, boundsRect)


            Dim txt As String = Me.HeaderCell.Value
            Dim sf As New StringFormat()
            ' NotSet is treated like the left alignments; the vertical part of each alignment is
            ' ignored because LineAlignment is always Center.
            Select Case Me._ParentDataGridView.Columns(e.ColumnIndex).HeaderCell.Style.Alignment
                Case DataGridViewContentAlignment.NotSet, _
                    DataGridViewContentAlignment.TopLeft, _
                    DataGridViewContentAlignment.MiddleLeft, _
                    DataGridViewContentAlignment.BottomLeft
                    sf.Alignment = StringAlignment.Near
                Case DataGridViewContentAlignment.TopCenter, _
                    DataGridViewContentAlignment.MiddleCenter, _
                    DataGridViewContentAlignment.BottomCenter
                    sf.Alignment = StringAlignment.Center
                Case DataGridViewContentAlignment.TopRight, _
                    DataGridViewContentAlignment.MiddleRight, _
                    DataGridViewContentAlignment.BottomRight
                    sf.Alignment = StringAlignment.Far
            End Select
            sf.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
            sf.LineAlignment = StringAlignment.Center
            ' Adds one space of padding on the aligned side, e.g. a left-aligned caption "Name" is
            ' drawn as " Name"; MeasureTrailingSpaces keeps the trailing space effective for right
            ' alignment.
            If sf.Alignment = StringAlignment.Near Then
                txt = " " & txt
            ElseIf sf.Alignment = StringAlignment.Far Then
                txt = txt & " "
            End If
            e.Graphics.DrawString(txt, Me._ParentDataGridView.Font, Brushes.Black, e.CellBounds, sf)


            If Not (Me._ParentDataGridView.SortedColumn Is Nothing) _
               AndAlso Me._ParentDataGridView.SortedColumn.Index = e.ColumnIndex Then
                ' The arrow sits 20 pixels left of the header's right edge; its points span x+5 to
                ' x+13 horizontally and absolute y 11 to 15, so it is 8 pixels wide and 4 tall,
                ' apex up for ascending and down for descending.
                Dim x As Integer = e.CellBounds.X + e.CellBounds.Width - 20
                Dim p() As Point = Nothing
                If Me._ParentDataGridView.SortOrder = SortOrder.Ascending Then
                    p = New Point() {New Point(x + 5, 15), New Point(x + 9, 11), New Point(x + 13, 15), New Point(x + 5, 15)}
                ElseIf Me._ParentDataGridView.SortOrder = SortOrder.Descending Then
                    p = New Point() {New Point(x + 5, 11), New Point(x + 9, 15), New Point(x + 13, 11), New Point(x + 5, 11)}
                End If
                ' With SortOrder None neither array is built and no arrow is drawn.
                If Not (p Is Nothing) Then
                    e.Graphics.DrawPolygon(Pens.Gray, p)
                    e.Graphics.FillPolygon(Brushes.Gray, p)
                End If
            End If
            ' Marking the event handled stops the grid from painting its default header over the
            ' custom one.
            e.Handled = True
        End If
    End Sub
End Class

Public Class EvrovanDataGridViewIntelliDropDownCell : Inherits DataGridViewTextBoxCell
    ''' <summary>
    ''' A double-click opens the drop-down unless the text box has already handled it and set its
    ''' flag; in that case the flag is only reset so the next double-click opens the drop-down
    ''' again.
    ''' </summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnDoubleClick(e)

        System.Diagnostics.Debug.Print("EvrovanDataGridViewIntelliDropDownCell.OnDoubleClick")
        Dim ec As EvrovanDataGridViewIntelliDropDownEditingControl = TryCast(Me.DataGridView.EditingControl, _
                                                                          EvrovanDataGridViewIntelliDropDownEditingControl)
        If Not (ec Is Nothing) Then
            If ec.EvrovanIntelliSenseTextBoxDoubleClicked Then
                ec.EvrovanIntelliSenseTextBoxDoubleClicked = False
            Else
                ec.ShowDropDown(False)
            End If
        End If
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, _
                                                  ByVal initialFormattedValue As Object, _
                                                  ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        System.Diagnostics.Debug.Print("EvrovanDataGridViewIntelliDropDownCell.InitializeEditingControl")
        ' The grid reuses one editing control for cells of the same EditType, so the column
        ' settings and callbacks are copied again on every edit start to match the cell being
        ' edited.
        Dim ec As EvrovanDataGridViewIntelliDropDownEditingControl = CType(Me.DataGridView.EditingControl,  _
                                                                        EvrovanDataGridViewIntelliDropDownEditingControl)
        If Not (Me.OwningColumn Is Nothing) Then
            Dim xCol As EvrovanDataGridViewIntelliDropDownColumn = TryCast(Me.OwningColumn, EvrovanDataGridViewIntelliDropDownColumn)
            If Not (xCol Is Nothing) Then
                ec.EvrovanDropDownYPosition = xCol.EvrovanDropDownYPosition
                ec.EvrovanDropDownHeight = xCol.EvrovanDropDownHeight
                ec.EvrovanDropDownWidth = xCol.EvrovanDropDownWidth
                ec.EvrovanShowDropDownOnKeyDown = xCol.EvrovanShowDropDownOnKeyDown
                ec.EvrovanIntelliDropDown = xCol.EvrovanIntelliDropDown

                ' The callbacks are bound to this cell, so drop-down events reach this cell's
                ' owning column together with its column and row index.
                ec.EvrovanTextChangedCallback = AddressOf TextFromDropDownChanged
                ec.EvrovanDataSourceNeededCallback = AddressOf DataSourceNeeded

                ' A negative EvrovanMaxInputLength leaves MaxLength as it is.
                If xCol.EvrovanMaxInputLength >= 0 Then
                    ec.MaxLength = xCol.EvrovanMaxInputLength
                End If

            End If
        End If
        ' For a shared row the index is -1 and the text box keeps its text; otherwise a Nothing
        ' value falls back to DefaultNewRowValue, both passed through UtilString.NZ.
        If Me.RowIndex >= 0 Then
            If Me.Value Is Nothing Then
                ec.Text = UtilString.NZ(Me.DefaultNewRowValue)
            Else
                ec.Text = UtilString.NZ(Me.Value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called from the editing control when the drop-down selection changes the text; adds column
    ''' and row index and forwards to the column's callback.
    ''' </summary>
    Public Sub TextFromDropDownChanged(ByVal SelectedText As String, ByVal SelectedRowData As System.Collections.Generic.List(Of Object))
        If Not (Me.OwningColumn Is Nothing) Then
            Dim xCol As EvrovanDataGridViewIntelliDropDownColumn = TryCast(Me.OwningColumn, EvrovanDataGridViewIntelliDropDownColumn)
            If Not (xCol Is Nothing) Then
                'Durch das Handling des DropDownFensters kommt es recht oft dazu, 
                'dass plötzlich RowInx= -1. Dann bilden wir uns die Row aus dem Selected Bereich
                Dim xRowIx As Integer = Me.RowIndex
                ' If no row is selected either, -1 is passed on to the host callback.
                If Me.RowIndex = -1 Then
                    If Not (xCol.DataGridView Is Nothing) AndAlso _
                       xCol.DataGridView.SelectedRows.Count > 0 Then
                        xRowIx = xCol.DataGridView.SelectedRows(0).Index
                    End If
                End If
                xCol.RaiseTextCangedCallback(Me.ColumnIndex, xRowIx, SelectedText, SelectedRowData)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called from the editing control when the drop-down needs data for the given TabIndex; row
    ''' resolution works as in TextFromDropDownChanged.
    ''' </summary>
    Public Sub DataSourceNeeded(ByVal TabIndex As Integer, ByRef DataSource As DataTable)
        If Not (Me.OwningColumn Is Nothing) Then
            Dim xCol As EvrovanDataGridViewIntelliDropDownColumn = TryCast(Me.OwningColumn, EvrovanDataGridViewIntelliDropDownColumn)
            If Not (xCol Is Nothing) Then
                'Durch das Handling des DropDownFensters kommt es recht oft dazu, 
                'dass plötzlich RowInx= -1. Dann bilden wir uns die Row aus dem Selected Bereich
                Dim xRowIx As Integer = Me.RowIndex
                If Me.RowIndex = -1 Then
                    If Not (xCol.DataGridView Is Nothing) AndAlso _
                       xCol.DataGridView.SelectedRows.Count > 0 Then
                        xRowIx = xCol.DataGridView.SelectedRows(0).Index
                    End If
                End If
                xCol.RaiseDataSourceNeededCallback(Me.ColumnIndex, xRowIx, TabIndex, DataSource)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tells the grid which editing control class to create or reuse for this cell.
    ''' </summary>
    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(EvrovanDataGridViewIntelliDropDownEditingControl)
        End Get
    End Property
End Class

Public Class EvrovanDataGridViewIntelliDropDownEditingControl : Inherits EvrovanIntelliSenseTextBox
    Implements IDataGridViewEditingControl
    Public Property EditingControlDataGridView As System.Windows.Forms.DataGridView Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlDataGridView
    Public Property EditingControlFormattedValue As Object Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlFormattedValue
    Public Property EditingControlRowIndex As Integer Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlRowIndex
    Public Property EditingControlValueChanged As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlValueChanged
    Public ReadOnly Property EditingPanelCursor As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property
    ''' <summary>
    ''' False means the grid keeps the control's bounds unchanged when its value changes.
    ''' </summary>
    Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Only font and colors are taken from the cell style; alignment and padding are not applied.
    ''' </summary>
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
        Me.ForeColor = dataGridViewCellStyle.ForeColor
        Me.BackColor = dataGridViewCellStyle.BackColor
    End Sub

    Public Function EditingControlWantsInputKey(ByVal keyData As System.Windows.Forms.Keys, _
                                                 ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Claiming every key lets the text box and its drop-down receive arrow and similar keys
        ' instead of the grid using them for cell navigation.
        Return True
    End Function

    Public Function GetEditingControlFormattedValue(ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' The grid reads the edited value from here when committing, so the cell value becomes the
        ' plain text.
        Return Me.Text
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        ' Flagging the change and marking the cell dirty before the base call means TextChanged
        ' handlers already see the cell as dirty, and the grid commits the text when editing ends.
        Me.EditingControlValueChanged = True
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnTextChanged(e)
    End Sub
End Class
