Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore

''' <summary>
''' Column header cell of EvrovanDataGridView with a filter mark at its right edge. A click on the
''' mark (or Alt+Down in the grid) opens ShowDropDownList; a typed filter reads e.g.
''' "beginnt mit Ma", "enthält nicht x" or ">= 100" (the forms that
''' EvrovanDataGridView.GenerateSqlFilter reads); an empty filter removes it. With
''' EvrovanDGVEnableFilterOwnData the owner gets EvrovanColumnFilteringStarted and filters its own
''' data; otherwise the grid's bound rows are filtered by all column filters together.
''' </summary>
Partial Public Class evrovanDataGridFilterFeld
    Inherits DataGridViewColumnHeaderCell

    Private Const MarkeBreite As Integer = 12

    ''' <summary>The filter text as entered; empty when the column is not filtered.</summary>
    Public Property Filter As String = ""

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>Takes over text, style, tooltip and menu of the header cell it replaces.</summary>
    Public Sub New(ByVal AlteZelle As DataGridViewColumnHeaderCell)
        MyBase.New()
        Value = AlteZelle.Value
        Style = AlteZelle.Style
        ToolTipText = AlteZelle.ToolTipText
        ContextMenuStrip = AlteZelle.ContextMenuStrip
        Tag = AlteZelle.Tag
    End Sub

    Public Overrides Function Clone() As Object
        Dim Zelle As evrovanDataGridFilterFeld = CType(MyBase.Clone(), evrovanDataGridFilterFeld)
        Zelle.Filter = Filter
        Return Zelle
    End Function

    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal dataGridViewElementState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, dataGridViewElementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        ' A funnel, filled while a filter is set.
        Dim x As Integer = cellBounds.Right - MarkeBreite - 2
        Dim y As Integer = cellBounds.Top + (cellBounds.Height - 8) \ 2
        Dim Trichter() As Point = {New Point(x, y), New Point(x + MarkeBreite - 2, y), New Point(x + 7, y + 4), New Point(x + 7, y + 8), New Point(x + 3, y + 8), New Point(x + 3, y + 4)}
        If UtilString.IsStringLeer(Filter) Then
            graphics.DrawPolygon(SystemPens.ControlDark, Trichter)
        Else
            graphics.FillPolygon(SystemBrushes.Highlight, Trichter)
        End If
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As DataGridViewCellMouseEventArgs)
        MyBase.OnMouseClick(e)
        If e.Button = MouseButtons.Left AndAlso OwningColumn IsNot Nothing AndAlso e.X >= OwningColumn.Width - MarkeBreite - 4 Then ShowDropDownList()
    End Sub

    ''' <summary>
    ''' Opens the filter list under the header: all rows, a filter to type, and the values shown in
    ''' the column (at most 50), each filtering for itself.
    ''' </summary>
    Public Sub ShowDropDownList()
        If DataGridView Is Nothing OrElse OwningColumn Is Nothing Then Exit Sub
        Dim Liste As New ContextMenuStrip
        Liste.Items.Add("(alle)", Nothing, Sub() FilterSetzen(""))
        Liste.Items.Add("Filter eingeben ...", Nothing, Sub() FilterEingeben())
        Liste.Items.Add(New ToolStripSeparator)
        Dim Werte As New SortedSet(Of String)
        For Each Zeile As DataGridViewRow In DataGridView.Rows
            If Werte.Count >= 50 Then Exit For
            If Not Zeile.IsNewRow Then Werte.Add(UtilString.NZ(Zeile.Cells(ColumnIndex).FormattedValue))
        Next
        For Each Wert As String In Werte
            Dim Eintrag As String = Wert
            Liste.Items.Add(If(Eintrag = "", "(leer)", Eintrag), Nothing, Sub() FilterSetzen("entspricht " & Eintrag))
        Next
        Dim Kopf As Rectangle = DataGridView.GetCellDisplayRectangle(ColumnIndex, -1, False)
        Liste.Show(DataGridView, New Point(Kopf.Left, Kopf.Bottom))
    End Sub

    Private Sub FilterEingeben()
        Dim Eingabe As EvrovanEingabeBoxCore.EvrovanEingabeBoxCoreResult = EvrovanEingabeBoxCore.Show_ResultDetailed( _
            "Filter für " & OwningColumn.HeaderText & " (z.B. 'beginnt mit A', 'enthält nicht B', '>= 100'; leer: kein Filter)", "Spalte filtern", Filter)
        If Eingabe.DialogResult = DialogResult.OK Then FilterSetzen(UtilString.NZ(Eingabe.ResultText).Trim())
    End Sub

    ''' <summary>Sets or, when empty, removes the filter of this column.</summary>
    Public Sub FilterSetzen(ByVal NeuerFilter As String)
        Dim Grid As EvrovanDataGridView = TryCast(DataGridView, EvrovanDataGridView)
        If Grid Is Nothing OrElse OwningColumn Is Nothing Then Exit Sub
        Dim Spalte As String = If(UtilString.IsStringLeer(OwningColumn.DataPropertyName), OwningColumn.Name, OwningColumn.DataPropertyName)

        Filter = NeuerFilter
        If UtilString.IsStringLeer(Filter) Then
            Grid.RaiseColumnFilterRemovedEvent(Spalte)
        Else
            If Not Grid.EvrovanDGVEnableFilterOwnData Then Grid.GenerateSqlFilter(Spalte, Filter)
            Grid.RaiseColumnFilteringStartedEvent(Spalte, Filter)
        End If
        If Not Grid.EvrovanDGVEnableFilterOwnData Then ZeilenFiltern(Grid)
        Grid.InvalidateCell(Me)
    End Sub

    ''' <summary>Filters the bound rows by the filters of all columns.</summary>
    Private Shared Sub ZeilenFiltern(ByVal Grid As EvrovanDataGridView)
        Dim Ausdruck As String = String.Join(" AND ", Grid.EvrovanCurrentColumnFilter.Select(Function(f) f.FilterSQL))
        Dim Quelle As Object = Grid.DataSource
        If TypeOf Quelle Is BindingSource Then
            DirectCast(Quelle, BindingSource).Filter = Ausdruck
        ElseIf TypeOf Quelle Is DataTable Then
            DirectCast(Quelle, DataTable).DefaultView.RowFilter = Ausdruck
        ElseIf TypeOf Quelle Is DataView Then
            DirectCast(Quelle, DataView).RowFilter = Ausdruck
        End If
    End Sub

End Class
