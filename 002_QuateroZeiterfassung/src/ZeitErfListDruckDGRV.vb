' Provides a two-grid picker: candidate rows fill the left grid, and the user moves them into the
' right-hand selection grid and back. Moves happen by right-button drag and drop, by double-click,
' or by four buttons that move either the selected rows or all rows. The moving paths remove a row
' from one grid and append it at the end of the other, so every entry sits in exactly one grid at
' a time. Callers read the final choice through the accessor functions, and a resize handler keeps
' the two grids and the button column laid out side by side.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports System.Reflection
Public Class ZeitErfListDruckDGRV

#Region "Konstruktor"

    ''' <summary>
    ''' Art only fills in the two caption labels. Double buffering is switched on for the layout
    ''' panel so that resizing does not flicker.
    ''' </summary>
    Public Sub New(Optional Art As String = "Mitarbeiter")
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ZeitErfListDruckDGRV.SetDoubleBuffered(Me.TableLayoutPanel1)
        Me.lblAuswStehMitarb.Text = "zur Auswahl stehende " + Art
        Me.lblAuswMitarbeiter.Text = "ausgewählte " + Art
    End Sub

    ''' <summary>
    ''' Appends rows without clearing the grid first, so calling this twice lists the entries twice.
    ''' The table needs columns named Nummer and Name, which fill the grid's first two cells.
    ''' </summary>
    Public Sub SetDatagridview(dt As DataTable)
        For Each Zeile In dt.Rows
            Me.dgrvZurVerf.Rows.Add(UtilString.NZ(Zeile("Nummer")), UtilString.NZ(Zeile("Name")))
        Next
    End Sub

    ''' <summary>
    ''' Only the right button starts a drag, so left clicks still select rows normally. The payload
    ''' is the grid's SelectedRows collection, which the drop handlers read back by its type.
    ''' </summary>
    Private Sub dgrvZurVerf_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgrvZurVerf.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.dgrvZurVerf.DoDragDrop(Me.dgrvZurVerf.SelectedRows, Windows.Forms.DragDropEffects.Copy)
        End If
    End Sub

    Private Sub dgrvAuswahl_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgrvAuswahl.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Me.dgrvAuswahl.DoDragDrop(Me.dgrvAuswahl.SelectedRows, Windows.Forms.DragDropEffects.Copy)
        End If
    End Sub

    ''' <summary>
    ''' Any dragged data is accepted here, and the drop handler's Try block absorbs a payload that
    ''' is not a row collection.
    ''' </summary>
    Private Sub dgrvAuswahl_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dgrvAuswahl.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub
    Private Sub dgrvZurVerf_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dgrvZurVerf.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Each dragged row is detached from the source grid, then an empty row is appended here and
    ''' filled by cell index. newRowIndex is read before the insert, so it points at the new last
    ''' row. Copying by index assumes both grids share the same column layout. Errors are swallowed
    ''' without a message.
    ''' </summary>
    Private Sub dgrvAuswahl_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dgrvAuswahl.DragDrop
        Try
            Dim typeDGVSelRowColl As Type = GetType(System.Windows.Forms.DataGridViewSelectedRowCollection)
            Dim dgvSelRows As DataGridViewSelectedRowCollection = e.Data.GetData(typeDGVSelRowColl)
            Dim newRowIndex As Integer
            For Each eineMarkierteZeile As System.Windows.Forms.DataGridViewRow In dgvSelRows
                newRowIndex = Me.dgrvAuswahl.RowCount
                Me.dgrvZurVerf.Rows.Remove(eineMarkierteZeile)
                Me.dgrvAuswahl.Rows.Insert(newRowIndex, New Object() {})
                For c As Integer = 0 To eineMarkierteZeile.Cells.Count - 1
                    Me.dgrvAuswahl.Rows(newRowIndex).Cells(c).Value = eineMarkierteZeile.Cells(c).Value
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Mirror of the handler above: rows come back from the selection grid and are appended to the
    ''' candidate grid.
    ''' </summary>
    Private Sub dgrvZurVerf_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles dgrvZurVerf.DragDrop
        Try
            Dim typeDGVSelRowColl As Type = GetType(System.Windows.Forms.DataGridViewSelectedRowCollection)
            Dim dgvSelRows As DataGridViewSelectedRowCollection = e.Data.GetData(typeDGVSelRowColl)
            Dim newRowIndex As Integer
            For Each eineMarkierteZeile As System.Windows.Forms.DataGridViewRow In dgvSelRows
                newRowIndex = Me.dgrvZurVerf.RowCount
                Me.dgrvAuswahl.Rows.Remove(eineMarkierteZeile)
                Me.dgrvZurVerf.Rows.Insert(newRowIndex, New Object() {})
                For c As Integer = 0 To eineMarkierteZeile.Cells.Count - 1
                    Me.dgrvZurVerf.Rows(newRowIndex).Cells(c).Value = eineMarkierteZeile.Cells(c).Value
                Next
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focusing one grid clears the selection in the other, so the row-moving buttons act only on
    ''' the rows the user chose in the grid that has focus.
    ''' </summary>
    Private Sub dgrvAuswahl_GotFocus(sender As Object, e As System.EventArgs) Handles dgrvAuswahl.GotFocus
        Me.dgrvZurVerf.ClearSelection()
    End Sub

    Private Sub dgrvZurVerf_GotFocus(sender As Object, e As System.EventArgs) Handles dgrvZurVerf.GotFocus
        Me.dgrvAuswahl.ClearSelection()
    End Sub

    ''' <summary>
    ''' Moves the selected candidate rows to the end of the selection grid, copying values cell by
    ''' cell as the drop handler does. Clearing the selection afterwards keeps a later click from
    ''' acting on rows that are left over. Unlike drag and drop, errors are shown to the user.
    ''' </summary>
    Private Sub btnEinsAusw_Click(sender As Object, e As System.EventArgs) Handles btnEinsAusw.Click
        Dim newRowIndex As Integer
        Try
            If Me.dgrvZurVerf.SelectedRows.Count > 0 Then
                For Each eineMarkierteZeile As System.Windows.Forms.DataGridViewRow In Me.dgrvZurVerf.SelectedRows
                    newRowIndex = Me.dgrvAuswahl.RowCount
                    Me.dgrvZurVerf.Rows.Remove(eineMarkierteZeile)
                    Me.dgrvAuswahl.Rows.Insert(newRowIndex, New Object() {})
                    For c As Integer = 0 To eineMarkierteZeile.Cells.Count - 1
                        Me.dgrvAuswahl.Rows(newRowIndex).Cells(c).Value = eineMarkierteZeile.Cells(c).Value
                    Next
                Next
                Me.dgrvZurVerf.ClearSelection()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Always takes row 0 until the grid is empty, instead of looping over the collection while it
    ''' changes. With three rows, this makes three passes, and the rows keep their order at the end
    ''' of the selection grid.
    ''' </summary>
    Private Sub btnAlleAusw_Click(sender As Object, e As System.EventArgs) Handles btnAllesAusw.Click
        Dim newRowIndex As Integer
        Dim i As Integer
        Try
            If Me.dgrvZurVerf.Rows.Count > 0 Then
                While Me.dgrvZurVerf.Rows.Count <> 0
                    Dim eineMarkierteZeile As DataGridViewRow = Me.dgrvZurVerf.Rows(0)
                    newRowIndex = Me.dgrvAuswahl.RowCount
                    Me.dgrvZurVerf.Rows.Remove(eineMarkierteZeile)
                    Me.dgrvAuswahl.Rows.Insert(newRowIndex, New Object() {})
                    For i = 0 To eineMarkierteZeile.Cells.Count - 1
                        Me.dgrvAuswahl.Rows(newRowIndex).Cells(i).Value = eineMarkierteZeile.Cells(i).Value
                    Next
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of btnEinsAusw_Click: the selected rows in the selection grid go back to the end of
    ''' the candidate grid.
    ''' </summary>
    Private Sub btnEinsLoesch_Click(sender As Object, e As System.EventArgs) Handles btnEinsLoesch.Click
        Dim newRowIndex As Integer
        Try
            If Me.dgrvAuswahl.SelectedRows.Count > 0 Then
                For Each eineMarkierteZeile As System.Windows.Forms.DataGridViewRow In Me.dgrvAuswahl.SelectedRows
                    newRowIndex = Me.dgrvZurVerf.RowCount
                    Me.dgrvAuswahl.Rows.Remove(eineMarkierteZeile)
                    Me.dgrvZurVerf.Rows.Insert(newRowIndex, New Object() {})
                    For i As Integer = 0 To eineMarkierteZeile.Cells.Count - 1
                        Me.dgrvZurVerf.Rows(newRowIndex).Cells(i).Value = eineMarkierteZeile.Cells(i).Value
                    Next
                Next
                Me.dgrvAuswahl.ClearSelection()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the selection grid by repeatedly moving its first row back, the same way
    ''' btnAlleAusw_Click works in the other direction.
    ''' </summary>
    Private Sub btnAlleLoesch_Click(sender As Object, e As System.EventArgs) Handles btnAllesLoesch.Click
        Dim newRowIndex As Integer
        Dim i As Integer
        Try
            If Me.dgrvAuswahl.Rows.Count > 0 Then
                While Me.dgrvAuswahl.Rows.Count <> 0
                    Dim eineMarkierteZeile As DataGridViewRow = Me.dgrvAuswahl.Rows(0)
                    newRowIndex = Me.dgrvZurVerf.RowCount
                    Me.dgrvAuswahl.Rows.Remove(eineMarkierteZeile)
                    Me.dgrvZurVerf.Rows.Insert(newRowIndex, New Object() {})
                    For i = 0 To eineMarkierteZeile.Cells.Count - 1
                        Me.dgrvZurVerf.Rows(newRowIndex).Cells(i).Value = eineMarkierteZeile.Cells(i).Value
                    Next
                End While
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the buttons at the horizontal middle and splits the remaining width between the grids.
    ''' For a width of 600, x = 287, each grid gets 287 - 25 = 262, and the right grid starts at 287
    ''' + 36 = 323. CInt rounds halves to even, so a width of 601 gives 287.5, which becomes 288.
    ''' </summary>
    Private Sub ZeitErfListDruckDGRV_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        Dim x As Integer

        x = CInt(Me.Width / 2 - 13)

        Me.btnEinsAusw.Location = New Point(x, Me.btnEinsAusw.Location.Y)
        Me.btnAllesAusw.Location = New Point(x, Me.btnAllesAusw.Location.Y)
        Me.btnEinsLoesch.Location = New Point(x, Me.btnEinsLoesch.Location.Y)
        Me.btnAllesLoesch.Location = New Point(x, Me.btnAllesLoesch.Location.Y)

        Dim breite As Integer = x - 15 - 10

        Me.dgrvZurVerf.Width = breite


        Me.dgrvAuswahl.Location = New Point(x + 26 + 10, Me.dgrvAuswahl.Location.Y)

        Me.dgrvAuswahl.Width = breite
    End Sub

    ''' <summary>
    ''' Returns the grid's own row collection, not a snapshot, so changes made through it show up in
    ''' the grid.
    ''' </summary>
    Public Function GetDGRVAuswahlRows() As DataGridViewRowCollection
        Return Me.dgrvAuswahl.Rows
    End Function

    Public Function GetCount() As Integer
        Return Me.dgrvAuswahl.Rows.Count
    End Function

    Public Sub FocusAuswahlGrid()
        Me.dgrvAuswahl.Focus()
    End Sub

    ''' <summary>
    ''' This path moves the DataGridViewRow object itself instead of copying cell values. A row can
    ''' belong to only one grid, so Remove must come before Insert. Header cells report RowIndex -1
    ''' and are ignored.
    ''' </summary>
    Private Sub dgrvZurVerf_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgrvZurVerf.CellMouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.RowIndex >= 0 Then
            Dim row As DataGridViewRow = Me.dgrvZurVerf.Rows(e.RowIndex)
            Me.dgrvZurVerf.Rows.Remove(row)
            Me.dgrvAuswahl.Rows.Insert(Me.dgrvAuswahl.Rows.Count, row)
        End If
    End Sub

    ''' <summary>
    ''' Same single-row move as above, from the selection grid back to the candidate grid.
    ''' </summary>
    Private Sub dgrvAuswahl_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgrvAuswahl.CellMouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.RowIndex >= 0 Then
            Dim row As DataGridViewRow = Me.dgrvAuswahl.Rows(e.RowIndex)
            Me.dgrvAuswahl.Rows.Remove(row)
            Me.dgrvZurVerf.Rows.Insert(Me.dgrvZurVerf.Rows.Count, row)
        End If
    End Sub


#Region "Flackern unterdrücken"
    ''' <summary>
    ''' DoubleBuffered is a protected property of Control, so it is set through reflection to reach
    ''' controls the form does not own. In terminal server sessions the method returns without
    ''' changing anything.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(ByVal c As Control)
        If Windows.Forms.SystemInformation.TerminalServerSession Then
            Return
        End If

        Dim aProp As Reflection.PropertyInfo = GetType(Control).GetProperty(
            "DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        aProp.SetValue(c, True, Nothing)
    End Sub

    ''' <summary>
    ''' Adds WS_EX_COMPOSITED to the form's window style, so Windows paints the form and all its
    ''' child controls together off-screen, which cuts down flicker during resizing.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
#End Region

#End Region

End Class
