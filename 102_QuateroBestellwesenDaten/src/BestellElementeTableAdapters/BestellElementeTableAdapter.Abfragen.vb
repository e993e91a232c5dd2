' Reads and deletes order lines of BestellElemente through the private helpers Lesen, Wert and
' Ausführen, which bind their values in order as @p0, @p1 and so on. Each row-returning query
' builds a fresh typed table; Fill_Daten_BY_Nummer merges that result into the caller's table.
Namespace BestellElementeTableAdapters

    ''' <summary>
    ''' The queries of the order lines that the callers use: the lines of one order (all, or only
    ''' the ordered ones), one line by its key or ID, the next running number, and deleting one line
    ''' or (LaufendeNummer -1) all lines of an order.
    ''' </summary>
    Partial Public Class BestellElementeTableAdapter
        Private Const cSelect As String = "SELECT * FROM BestellElemente"

        Public Function Get_Daten_BY_Nummer(ByVal KopfNummer As String) As BestellElemente.BestellElementeDataTable
            Return Lesen(cSelect & " WHERE KopfNummer = @p0 ORDER BY LaufendeNummer", KopfNummer)
        End Function

        Public Function Fill_Daten_BY_Nummer(ByVal dataTable As BestellElemente.BestellElementeDataTable, ByVal KopfNummer As String) As Integer
            ' With ClearBeforeFill False, the rows already in the table stay. The returned count
            ' covers all rows of the table, not only the ones just read.
            If ClearBeforeFill Then dataTable.Clear()
            dataTable.Merge(Get_Daten_BY_Nummer(KopfNummer))
            Return dataTable.Rows.Count
        End Function

        Public Function GetDataBy_Nummer_Bestellt(ByVal KopfNummer As String, ByVal Bestellt As Boolean) As BestellElemente.BestellElementeDataTable
            Return Lesen(cSelect & " WHERE KopfNummer = @p0 AND Bestellt = @p1 ORDER BY LaufendeNummer", KopfNummer, Bestellt)
        End Function

        Public Function GetDataBy_Id(ByVal ID As Integer) As BestellElemente.BestellElementeDataTable
            Return Lesen(cSelect & " WHERE ID = @p0", ID)
        End Function

        Public Function Get_Position(ByVal KopfNummer As String, ByVal LaufendeNummer As Integer) As BestellElemente.BestellElementeDataTable
            Return Lesen(cSelect & " WHERE KopfNummer = @p0 AND LaufendeNummer = @p1", KopfNummer, LaufendeNummer)
        End Function

        ''' <summary>
        ''' Returns DBNull when the order has no lines yet, because MAX over no rows is NULL and
        ''' Wert passes it on. Callers must test for that before counting on from it.
        ''' </summary>
        Public Function GetMax_LaufendeNummer(ByVal KopfNummer As String) As Object
            Return Wert("SELECT MAX(LaufendeNummer) FROM BestellElemente WHERE KopfNummer = @p0", KopfNummer)
        End Function

        Public Function IstPositionVorhanden(ByVal ID As Integer) As Integer
            Return CInt(Wert("SELECT COUNT(*) FROM BestellElemente WHERE ID = @p0", ID))
        End Function

        Public Function Delete_By_KopfUndLaufendeNummer(ByVal KopfNummer As String, ByVal LaufendeNummer As Integer) As Integer
            ' Passing -1 makes "@p1 = -1" true for every row, so all lines of the order go. The
            ' result is the number of rows deleted.
            Return Ausführen("DELETE FROM BestellElemente WHERE KopfNummer = @p0 AND (LaufendeNummer = @p1 OR @p1 = -1)", KopfNummer, LaufendeNummer)
        End Function

    End Class

End Namespace
