Imports Quatero.Projektauftrag.Datenzugriff

Partial Public Class clsProjektauftragAdresse1LLProvider

    ''' <summary>
    ''' The address row of kind AdrTyp of an order's document (table Auftrag_Adr), or Nothing when
    ''' the document has none.
    ''' </summary>
    Public Shared Function GetAuftrag_AdrRow(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal AdrTyp As Quatero.Basis.evrovanProjektauftrag.TypAuftragAdresse) As tblAuftrag_Adr.Auftrag_AdrRow
        Dim tbl As tblAuftrag_Adr.Auftrag_AdrDataTable
        Using adp As New tblAuftrag_AdrTableAdapters.Auftrag_AdrTableAdapter
            tbl = adp.GetDataBy2(AuftragNr, AuftragStatus, SonstKey, CByte(AdrTyp))
        End Using
        If tbl.Rows.Count = 0 Then Return Nothing
        Return tbl(0)
    End Function

End Class
