''' <summary>
''' Provides a combo box column whose choice also fills a second cell in the same row. The column
''' keeps two names: LinkedCellName is the target column, and LinkedCellValueFromField is the item
''' property to read. When editing starts, the cell hands both names to the editing control and
''' remembers its own value and the linked cell's value. While the user moves through the list, the
''' editing control copies the chosen item's property into the linked cell. When editing ends with
''' the cell's value unchanged, the cell writes the remembered linked value back.
''' </summary>
Public Class evrovanGridViewLinkedCellComboColumn
    Inherits DataGridViewMultiColumnComboColumn

    Dim WithEvents m_DataGridView As DataGridView

    ''' <summary>
    ''' The base copy cannot know the two link names of this class, so they are copied here; without
    ''' this a cloned column would lose its link.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Dim dataGridViewColumn As evrovanGridViewLinkedCellComboColumn
        dataGridViewColumn = CType(MyBase.Clone, evrovanGridViewLinkedCellComboColumn)
        dataGridViewColumn.LinkedCellName = Me.LinkedCellName
        dataGridViewColumn.LinkedCellValueFromField = Me.LinkedCellValueFromField
        Return dataGridViewColumn
    End Function

    Private strLinkedCellName As String = ""
    Public Property LinkedCellName() As String
        Get
            Return strLinkedCellName
        End Get
        Set(ByVal value As String)
            strLinkedCellName = value
        End Set
    End Property
    Private strLinkedCellValueFromField As String = ""

    Public Property LinkedCellValueFromField() As String
        Get
            Return strLinkedCellValueFromField
        End Get
        Set(ByVal value As String)
            strLinkedCellValueFromField = value
        End Set
    End Property

    Public Sub New()
        ' Each new cell in the column is created from this template, and its EditType supplies the
        ' linking editing control.
        Me.CellTemplate = New evrovanGridViewLinkedCellColumnComboCell()
        m_DataGridView = Me.DataGridView
    End Sub
End Class

Public Class evrovanGridViewLinkedCellColumnComboCell
    Inherits DataGridViewMultiColumnComboCell

    Dim objOldValueLinkedField As Object
    Dim objOldValue As Object
    Dim WithEvents m_objDataGridView As DataGridView

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(evrovanDataGridViewLinkedCellEditingControl)
        End Get
    End Property
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)

        Dim ctl As evrovanDataGridViewLinkedCellEditingControl
        ctl = CType(Me.DataGridView.EditingControl, evrovanDataGridViewLinkedCellEditingControl)
        ctl.ownerCell = Me

        ctl.DropDownColumnsWidth = New Integer() {100, 200, 0}

        With CType(Me.DataGridView.Columns(Me.ColumnIndex), evrovanGridViewLinkedCellComboColumn)
            ctl.LinkedCellValueFromField = .LinkedCellValueFromField
            ctl.LinkedCellName = .LinkedCellName
            If .LinkedCellName <> "" AndAlso .LinkedCellValueFromField <> "" Then
                objOldValueLinkedField = Me.DataGridView.Rows(Me.DataGridView.CurrentRow.Index).Cells(.LinkedCellName).Value
            End If
            objOldValue = Me.Value
            m_objDataGridView = Me.DataGridView
        End With
    End Sub

    ''' <summary>
    ''' Each cell that has started an edit listens to CellEndEdit, so the column test keeps cells of
    ''' other columns out. An unchanged value undoes, in the linked cell, what browsing the list
    ''' wrote there; a changed value keeps it. Any exception, such as an unknown LinkedCellName,
    ''' ends the handler without effect.
    ''' </summary>
    Public Sub CheckLinkedField_NachEdit() Handles m_objDataGridView.CellEndEdit
        Try
            If Me.ColumnIndex = Me.DataGridView.CurrentCell.ColumnIndex Then
                If objOldValue = Me.Value Then
                    With CType(Me.DataGridView.Columns(Me.ColumnIndex), evrovanGridViewLinkedCellComboColumn)
                        Me.DataGridView.Rows(Me.DataGridView.CurrentRow.Index).Cells(.LinkedCellName).Value = objOldValueLinkedField
                    End With
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class

Public Class evrovanDataGridViewLinkedCellEditingControl
    Inherits DataGridViewMultiColumnComboEditingControl

    Private strLinkedCellName As String = ""
    Public Property LinkedCellName() As String
        Get
            Return strLinkedCellName
        End Get
        Set(ByVal value As String)
            strLinkedCellName = value
        End Set
    End Property
    Private strLinkedCellValueFromField As String = ""

    Public Property LinkedCellValueFromField() As String
        Get
            Return strLinkedCellValueFromField
        End Get
        Set(ByVal value As String)
            strLinkedCellValueFromField = value
        End Set
    End Property

    ''' <summary>
    ''' Every change of selection writes the chosen item's LinkedCellValueFromField property into
    ''' the LinkedCellName cell of the current row. It then marks the current cell dirty so the grid
    ''' treats the edit as a change. SelectedIndex -1 or an unset name skips this.
    ''' </summary>
    Protected Overrides Sub OnSelectedValueChanged(ByVal e As System.EventArgs)
        MyBase.OnSelectedValueChanged(e)
        If SelectedIndex > -1 Then
            If LinkedCellName <> "" AndAlso LinkedCellValueFromField <> "" Then
                EditingControlDataGridView.Rows(EditingControlDataGridView.CurrentRow.Index).Cells(LinkedCellName).Value = GetFieldValueFromItem(LinkedCellValueFromField, SelectedItem)
                EditingControlDataGridView.NotifyCurrentCellDirty(True)
            End If
        End If
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Matches the property name ignoring case, so FieldName "price" finds a property Price, and
    ''' converts its value to String. A DataRowView item, or an item without such a property, yields
    ''' "0".
    ''' </summary>
    Private Function GetFieldValueFromItem(ByVal FieldName As String, ByVal AItem As Object) As String
        If Not TypeOf AItem Is DataRowView Then
            For Each fld As System.Reflection.PropertyInfo In AItem.GetType.GetProperties
                If fld.Name.ToUpper = FieldName.ToUpper Then
                    Return CType(fld.GetValue(AItem, Nothing), String)
                End If
            Next
        End If
        Return CStr(0)
    End Function

    ''' <summary>
    ''' Bei Enter die Rechtsbewegung durchführen
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Enter becomes a queued Tab keystroke, so focus moves on as with Tab, and the base
            ' handler never sees the Enter.
            SendKeys.Send("{TAB}")
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub
End Class
