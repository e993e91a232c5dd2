Partial Public Class evrovanDataGridFilterFeld

    ''' <summary>Removes the filters of all columns of the grid, e.g. after its rows were replaced.</summary>
    Public Shared Sub RemoveFilter(ByVal Grid As DataGridView)
        For Each Spalte As DataGridViewColumn In Grid.Columns
            Dim Feld = TryCast(Spalte.HeaderCell, evrovanDataGridFilterFeld)
            If Feld IsNot Nothing AndAlso Feld.Filter <> "" Then Feld.FilterSetzen("")
        Next
    End Sub

End Class
