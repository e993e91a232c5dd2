' Reads the price rows of one selection through the adapter's Lesen, which passes the arguments as
' @p0 and @p1 parameters rather than into the SQL text.
Namespace BestellElementeAuswahl_PreiseTableAdapters

    ''' <summary>The price rows of one selection (ProgID), all or the one of a Sort.</summary>
    Partial Public Class BestellElementeAuswahl_PreiseTableAdapter
        Public Function GetDataBY_ProgID(ByVal ProgID As String) As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseDataTable
            Return Lesen("SELECT * FROM BestellElementeAuswahl_Preise WHERE ProgID = @p0 ORDER BY Sort", ProgID)
        End Function

        ''' <summary>
        ''' Both ProgID and Sort must match; Sort is passed as a String.
        ''' </summary>
        Public Function GetDataBy_Sort(ByVal ProgID As String, ByVal Sort As String) As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseDataTable
            Return Lesen("SELECT * FROM BestellElementeAuswahl_Preise WHERE ProgID = @p0 AND Sort = @p1", ProgID, Sort)
        End Function
    End Class

End Namespace
