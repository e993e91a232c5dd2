' A grid that either binds to rows loaded for editing by a select statement or receives rows one
' at a time from leistung tree nodes, and lets the user reorder selected rows by dragging their
' row headers. When bound, each row is saved as the user leaves it. A drag passes through
' OnMouseDown (arms it), OnMouseMove (starts it), OnDragOver and OnCellPainting (mark the hovered
' row) and OnDragDrop (collects and sorts the indices). MoveRows then picks the bound or unbound
' path depending on whether DataSource is set. The bound path reloads with the stored select
' statement, so SetDataSource must run first.
Option Compare Text
Imports quatero.Basis.Datenbank

Public Class evrovanRALDERELGridView
    Inherits Quatero.Controls.EvrovanDataGridView
    Implements IVDMALeistungAnzeige

    Private _TeilNodes As Collection
    Public Property TeilNodes() As Collection
        Get
            Return _TeilNodes
        End Get
        Set(ByVal Value As Collection)
            _TeilNodes = Value
        End Set
    End Property

    ''' <summary>
    ''' Drag threshold centred on the mouse-down point; Rectangle.Empty means no row drag is armed.
    ''' </summary>
    Private DragDropRectangle As Rectangle
    Private DragDropSourceIndex As Integer
    Private DragDropTargetIndex As Integer
    ''' <summary>
    ''' Row under the pointer during a drag, or -1 when there is none, in which case no marker line
    ''' is painted.
    ''' </summary>
    Private DragDropCurrentIndex As Integer = -1
    ' 1 = Row; 2 = Column
    Private DragDropType As Integer

    ''' <summary>
    ''' True only while SetDataSource rebinds, so that row validation raised by the binding does not
    ''' trigger a save.
    ''' </summary>
    Private blnBeimLaden As Boolean

    Private blnAllowRowMove As Boolean
    Private objData As Quatero.Basis.Datenbank.SqlConnectResult
    Private objBS As BindingSource
    ''' <summary>
    ''' Kept so MoveRows_gebunden can fetch the table again after rewriting the sort values.
    ''' </summary>
    Private strSelectStatement As String
    Private objColLeistungNodes As Collection


    ''' <summary>
    ''' Assigning DataSource can raise grid events, so blnBeimLaden is set around the whole binding.
    ''' With AutoGenerateColumns off, table fields appear only through columns that already exist
    ''' with a matching DataPropertyName.
    ''' </summary>
    Public Sub SetDataSource(ByVal SelectStatement As String)
        blnBeimLaden = True
        strSelectStatement = SelectStatement
        objBS = New BindingSource
        objData = Quatero.Basis.Datenbank.SqlConnect.GetDataEdit(SelectStatement)
        objBS.DataSource = objData.DataTable
        Me.AutoGenerateColumns = False
        Me.DataSource = objBS
        blnBeimLaden = False
    End Sub
    Public Property evrovanAllowRowMove() As Boolean
        Get
            Return blnAllowRowMove
        End Get
        Set(ByVal Value As Boolean)
            blnAllowRowMove = Value
        End Set
    End Property

    ''' <summary>
    ''' Saves when a row is left, except while loading, when the grid is unbound (objBS is Nothing)
    ''' or when the current row is the new-row placeholder. objBS.EndEdit pushes pending edits into
    ''' the DataTable before SaveChanges writes it. The grid edit is then ended and its dirty flag
    ''' cleared.
    ''' </summary>
    Protected Overrides Sub OnRowValidating(ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        If Not blnBeimLaden Then
            If Not IsNothing(objBS) Then
                If Not CurRowEmpty() Then
                    objBS.EndEdit()
                    objData.DataTable = objBS.DataSource
                    objData.SaveChanges()
                    Me.EndEdit()
                    Me.NotifyCurrentCellDirty(False)
                End If
            End If
        End If
        MyBase.OnRowValidating(e)
    End Sub


    ''' <summary>
    ''' Switches back to row-header selection, because a cell click puts the grid into CellSelect. A
    ''' row drag can only be armed on a selected row.
    ''' </summary>
    Protected Overrides Sub OnRowHeaderMouseClick(ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        If e.RowIndex > -1 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Me.SelectionMode <> DataGridViewSelectionMode.RowHeaderSelect Then
                    Me.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
                    Me.Rows(e.RowIndex).Selected = True
                End If
            End If
        End If

        MyBase.OnRowHeaderMouseClick(e)
    End Sub
#Region " Headerzellen klick "

    ''' <summary>
    ''' A left click in a cell only switches to CellSelect. A right click keeps a multi-cell
    ''' selection intact. With at most one cell selected, it moves both selection and current cell
    ''' to the clicked cell.
    ''' </summary>
    Protected Overrides Sub OnCellMouseClick(ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
        If e.RowIndex > -1 Then
            If e.ColumnIndex > -1 Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If Me.SelectionMode <> Windows.Forms.DataGridViewSelectionMode.CellSelect Then Me.SelectionMode = Windows.Forms.DataGridViewSelectionMode.CellSelect
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    If Me.SelectionMode <> Windows.Forms.DataGridViewSelectionMode.CellSelect Then Me.SelectionMode = Windows.Forms.DataGridViewSelectionMode.CellSelect
                    If Me.SelectedCells.Count <= 1 Then
                        Me.ClearSelection()
                        Me.Item(e.ColumnIndex, e.RowIndex).Selected = True
                        Me.CurrentCell = Me.Item(e.ColumnIndex, e.RowIndex)
                    End If
                End If
            End If
        End If


        MyBase.OnCellMouseClick(e)
    End Sub
#End Region
    ''' <summary>
    ''' Arms a row drag only when AllowDrop and evrovanAllowRowMove are set, the press hits a row
    ''' header (column -1, row &gt; -1) and that row was already selected before this press. The
    ''' check runs before MyBase.OnMouseDown. For example, with a 4x4 DragSize and a press at
    ''' (100,50), the rectangle spans (98,48) to (102,52).
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If Me.AllowDrop Then
            If Me.evrovanAllowRowMove AndAlso Me.HitTest(e.X, e.Y).ColumnIndex = -1 AndAlso Me.HitTest(e.X, e.Y).RowIndex > -1 Then

                If Me.Rows(Me.HitTest(e.X, e.Y).RowIndex).Selected Then
                    DragDropType = 1

                    DragDropSourceIndex = Me.HitTest(e.X, e.Y).RowIndex

                    ' Remember the point where the mouse down occurred. The DragSize indicates 
                    ' the size that the mouse can move before a drag event should be started.                
                    Dim dragSize As Size = SystemInformation.DragSize

                    ' Create a rectangle using the DragSize, with the mouse position being
                    ' at the center of the rectangle.
                    DragDropRectangle = New Rectangle(New Point(CInt(e.X - (dragSize.Width / 2)), CInt(e.Y - (dragSize.Height / 2))), dragSize)
                    Debug.Print("DragDropSource:" & DragDropSourceIndex)
                Else
                    ' Reset the rectangle if the mouse is not over a selected row.
                    DragDropRectangle = Rectangle.Empty
                End If
            Else
                ' Any press outside a row header disarms a pending drag.
                DragDropRectangle = Rectangle.Empty
            End If
        Else
            DragDropRectangle = Rectangle.Empty
        End If

        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Starts the drag only once the left button is held and the pointer has left the threshold
    ''' rectangle. The source DataGridViewRow is passed as the drag data. OnDragDrop reads it back
    ''' to learn which row was dragged.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        If Me.AllowDrop Then
            If (Me.evrovanAllowRowMove AndAlso (e.Button And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left) Then
                If DragDropRectangle <> Rectangle.Empty And Not (DragDropRectangle.Contains(e.X, e.Y)) Then
                    If DragDropType = 1 Then Me.DoDragDrop(Me.Rows(DragDropSourceIndex), DragDropEffects.Move)
                End If
            End If
        End If

        MyBase.OnMouseMove(e)
    End Sub

    ''' <summary>
    ''' Converts the screen position to client coordinates and hit-tests for the row. The grid is
    ''' invalidated only when the hovered row changes. TempIndex is -1 over empty space, which
    ''' clears the marker.
    ''' </summary>
    Protected Overrides Sub OnDragOver(ByVal e As DragEventArgs)
        If Me.AllowDrop Then
            If Me.evrovanAllowRowMove Then
                e.Effect = DragDropEffects.Move
                If DragDropType = 1 Then
                    Dim TempIndex As Integer = Me.HitTest(Me.PointToClient(New Point(e.X, e.Y)).X, Me.PointToClient(New Point(e.X, e.Y)).Y).RowIndex
                    Debug.Print("OnDragOver " & TempIndex)
                    If DragDropCurrentIndex <> TempIndex Then : DragDropCurrentIndex = TempIndex : Me.Invalidate() : End If
                End If
            End If
        End If

        MyBase.OnDragOver(e)
    End Sub

    ''' <summary>
    ''' Builds the sorted list of rows to move from the selection plus the dragged row, counting the
    ''' dragged row once. For example, with rows 5 and 2 selected and row 2 dragged, the array gets
    ''' one slot more than the selection: 5 is stored, 2 is appended, the array is trimmed to two
    ''' slots and sorted to {2,5}.
    ''' </summary>
    Protected Overrides Sub OnDragDrop(ByVal drgevent As System.Windows.Forms.DragEventArgs)
        If Me.AllowDrop Then
            If drgevent.Effect = DragDropEffects.Move Then
                Dim ClientPoint As Point = Me.PointToClient(New Point(drgevent.X, drgevent.Y))

                If Me.evrovanAllowRowMove AndAlso DragDropType = 1 Then
                    DragDropTargetIndex = Me.HitTest(ClientPoint.X, ClientPoint.Y).RowIndex

                    If DragDropTargetIndex > -1 AndAlso DragDropCurrentIndex <= Me.RowCount - 1 Then
                        ' Clearing the hovered index removes the red marker on the next repaint.
                        DragDropCurrentIndex = -1
                        Dim indexArray() As Integer = New Integer() {}, indexArrayCounter As Integer = 1
                        Dim dragIndex As Integer = TryCast(drgevent.Data.GetData(GetType(DataGridViewRow)), DataGridViewRow).Index
                        Array.Resize(indexArray, Me.SelectedRows.Count + 1)

                        For i As Integer = 0 To Me.SelectedRows.Count - 1
                            If Me.SelectedRows(i).Index <> dragIndex Then
                                indexArray(indexArrayCounter - 1) = Me.SelectedRows(i).Index
                                indexArrayCounter += 1
                            End If
                        Next

                        indexArray(indexArrayCounter - 1) = dragIndex
                        Array.Resize(indexArray, indexArrayCounter)
                        Array.Sort(indexArray)
                        MoveRows(indexArray, DragDropTargetIndex)
                    End If
                End If
            End If
        End If

        MyBase.OnDragDrop(drgevent)
    End Sub

    ''' <summary>
    ''' Draws a 1-pixel red line just above each cell of the hovered row, marking where the dragged
    ''' rows will be inserted.
    ''' </summary>
    Protected Overrides Sub OnCellPainting(ByVal e As DataGridViewCellPaintingEventArgs)
        If evrovanAllowRowMove Then
            If DragDropCurrentIndex > -1 AndAlso DragDropType = 1 AndAlso e.RowIndex = DragDropCurrentIndex AndAlso DragDropCurrentIndex <= Me.RowCount - 1 Then
                Dim pen As New Pen(Color.Red, 1)
                e.Graphics.DrawLine(pen, e.CellBounds.Left, e.CellBounds.Top - 1, e.CellBounds.Right, e.CellBounds.Top - 1)
            End If
        End If

        MyBase.OnCellPainting(e)
    End Sub

    ''' <summary>
    ''' Moves rows by rewriting the string values in the sort column. Each moved row gets the value
    ''' of the row above the target plus a zero-padded counter, so it sorts right after that value
    ''' in string order. With three rows, the format is "0" and the suffixes are 0, 1, 2; with
    ''' twelve rows, it is "00". The table is then fetched again and every row from the lowest to
    ''' the highest touched index is renumbered with GetSortID. Errors on single rows are swallowed,
    ''' and the loop goes on.
    ''' </summary>
    Friend Overridable Sub MoveRows_gebunden(ByVal IndexSourceRows As System.Array, ByVal IndexDestRow As Integer)
        Dim intCount As Integer
        Dim lowestRow As Integer = IndexDestRow
        Dim highestRow As Integer = IndexDestRow

        ' New row nr for first source row moves at the end of destination row
        Dim MinSort As String
        If IndexDestRow = 0 Then
            MinSort = FormatSortID(0)
        Else
            ' This must be read before DataSource is cleared on the next line, because a detached
            ' grid no longer shows the bound rows.
            MinSort = Rows(IndexDestRow - 1).Cells(evrovanSortColumn).Value
        End If
        Me.DataSource = Nothing
        Dim formatString As String = StrDup(((IndexSourceRows.GetUpperBound(0) \ 10) + 1), "0")
        For intCount = 0 To IndexSourceRows.GetUpperBound(0)
            Try
                ' Indexes the DataTable with grid row numbers, so the table's row order must match
                ' the grid's.
                objData.DataTable.Rows(IndexSourceRows(intCount)).Item(evrovanSortColumn) = MinSort & Format(intCount, formatString)
                objData.SaveChanges()
            Catch ex As Exception
            End Try
            If IndexSourceRows(intCount) < lowestRow Then
                lowestRow = IndexSourceRows(intCount)
            End If

            If IndexSourceRows(intCount) > highestRow Then
                highestRow = IndexSourceRows(intCount)
            End If
        Next

        ' Fetched again so the renumbering below runs on rows in their new order. For example,
        ' moving {2,5} to 8 renumbers rows 2 through 8 to GetSortID values 3 through 9.
        objData = Quatero.Basis.Datenbank.SqlConnect.GetDataEdit(strSelectStatement)
        Try
            For intCount = lowestRow To highestRow
                objData.DataTable.Rows(intCount).Item(evrovanSortColumn) = GetSortID(intCount)
                objData.SaveChanges()
            Next
        Catch ex As Exception
        End Try

        objBS.DataSource = objData.DataTable
        Me.DataSource = objBS
    End Sub
    ''' <summary>
    ''' Grid position n is stored as n + 1. For example, position 4 is saved as Format(5,
    ''' evrovanFormatSortColumn).
    ''' </summary>
    Friend Overridable Function GetSortID(ByVal DataGridRowNr As Integer) As String
        Return Format(DataGridRowNr + 1, evrovanFormatSortColumn)
    End Function


    ''' <summary>
    ''' Moves rows one at a time through the DragDropTargetIndex field; the sources must be in
    ''' ascending order. Removing a row above the target shifts the target up, so that row goes in
    ''' at target - 1, and later sources above the target are decremented. For example, with sources
    ''' {1,3} and target 5, row 1 goes to 4, then row 3 (now 2) goes to 4, leaving them at 3 and 4
    ''' in their old order. A row at or below the target goes in at the target, which then advances
    ''' so the next row follows it.
    ''' </summary>
    Friend Overridable Sub MoveRows_ungebunden(ByVal IndexSourceRows As System.Array, ByVal IndexDestRow As Integer)
        Dim intCount As Integer, intCount2 As Integer
        Dim lowestRow As Integer = IndexDestRow
        Dim highestRow As Integer = IndexDestRow

        Dim rowToMove As DataGridViewRow
        For intCount = 0 To IndexSourceRows.GetUpperBound(0)
            rowToMove = Rows(IndexSourceRows(intCount))
            If IndexSourceRows(intCount) < lowestRow Then
                lowestRow = IndexSourceRows(intCount)
            End If

            If IndexSourceRows(intCount) > highestRow Then
                highestRow = IndexSourceRows(intCount)
            End If

            If IndexSourceRows(intCount) < DragDropTargetIndex Then
                Rows.RemoveAt(IndexSourceRows(intCount))
                Try
                    Rows.Insert(DragDropTargetIndex - 1, rowToMove)
                Catch ex As Exception
                End Try

                For intCount2 = intCount + 1 To IndexSourceRows.GetUpperBound(0)
                    If IndexSourceRows(intCount2) < DragDropTargetIndex Then
                        IndexSourceRows(intCount2) = IndexSourceRows(intCount2) - 1
                    End If
                Next
            Else
                Rows.RemoveAt(IndexSourceRows(intCount))
                Rows.Insert(DragDropTargetIndex, rowToMove)
                DragDropTargetIndex += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' A null DataSource means rows were added directly, as SetLeistung does.
    ''' </summary>
    Public Overridable Sub MoveRows(ByVal IndexSourceRows As Array, ByVal IndexDestRow As Integer)
        If IsNothing(Me.DataSource) Then
            MoveRows_ungebunden(IndexSourceRows, IndexDestRow)
        Else
            MoveRows_gebunden(IndexSourceRows, IndexDestRow)
        End If
    End Sub

    ''' <summary>
    ''' Used both as the grid column name (Cells) and the DataTable column name (Item), so the two
    ''' must match.
    ''' </summary>
    Public Property evrovanSortColumn() As String
    ''' <summary>
    ''' Format string passed to Format for every sort value.
    ''' </summary>
    Public Property evrovanFormatSortColumn() As String
    ''' <summary>
    ''' True only for the new-row placeholder, which OnRowValidating must not save.
    ''' </summary>
    Friend Overridable Function CurRowEmpty() As Boolean
        If Me.CurrentRow.IsNewRow Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Unlike GetSortID, this does not shift the number by one, so 0 formats as the prefix for rows
    ''' moved to the top.
    ''' </summary>
    Friend Overridable Function FormatSortID(ByVal GridRow As Integer) As String
        Return Format(GridRow, evrovanFormatSortColumn)
    End Function

#Region " IVDMALeistungAnzeige "
    ''' <summary>
    ''' Adds one unbound row per node. The 13 values are positional and must follow the column
    ''' order. Column visibility applies to the whole grid, so the last node added decides whether
    ''' the base-minute columns show. A grundwert node puts 0 in the base-minutes column; any other
    ''' node uses its GrundwertNode's minutes.
    ''' </summary>
    Public Sub SetLeistung(ByVal LeistungNode As quatero.RALDEREL.clsRALDERELTreeNodeLeistung, ByVal HeaderPanel As System.Windows.Forms.SplitterPanel) Implements quatero.RALDEREL.IVDMALeistungAnzeige.SetLeistung
        ' An empty grid starts a new key collection, so clearing the rows also resets the keys.
        If Me.Rows.Count = 0 Then
            objColLeistungNodes = New Collection
        End If

        With LeistungNode
            If .IstGrundwert Then
                Me.Columns("Grundlohnminuten").Visible = False
                Me.Columns("FaktorGrundlohnminuten").Visible = False
                Me.Columns("LohnminutenErgebnis").Visible = False
                Me.Rows.Add(.KapitelTeilID, .BaugruppeTeilID, .BauelementTeilID, .LeistungID, .GetNummer, .Bezeichnung, .Zyklus, .Ausführung, 0, .LohnMinuten, .LohnMinutenFaktor, .LohnminutenErgebnis, .GetQualifikationen)

            Else
                Me.Columns("Grundlohnminuten").Visible = True
                Me.Columns("FaktorGrundlohnminuten").Visible = True
                Me.Columns("LohnminutenErgebnis").Visible = True
                Me.Rows.Add(.KapitelTeilID, .BaugruppeTeilID, .BauelementTeilID, .LeistungID, .GetNummer, .Bezeichnung, .Zyklus, .Ausführung, .GrundwertNode.LohnMinuten, .LohnMinuten, .LohnMinutenFaktor, _
                            .LohnminutenErgebnis, .GetQualifikationen)
            End If
            ' Gives the node a reference back to its grid row.
            .AnzeigeDataRow = Me.Rows(Me.Rows.Count - 1)
            For i As Integer = 0 To .AnzeigeDataRow.Cells.Count - 1
                ' Unchecked nodes are shown in gray, checked ones in black.
                .AnzeigeDataRow.Cells(i).Style.ForeColor = IIf(.Checked, Color.Black, Color.Gray)
            Next
            ' The key is KapitelTeilID.BaugruppeTeilID.BauelementTeilID.LeistungID. Adding a node
            ' with a key already present makes Collection.Add raise an error after the row has
            ' already been added.
            objColLeistungNodes.Add(LeistungNode, .KapitelTeilID & "." & .BaugruppeTeilID & "." & .BauelementTeilID & "." & .LeistungID)
        End With
    End Sub

#End Region
End Class
