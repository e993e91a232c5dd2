' Reads, inserts and deletes the print text rows of an order document through the shared table
' adapter base. Rows are found by order number and status, optionally narrowed by SonstKey, which
' is stored in and matched against the LfdNr column. Each GetData method creates a new table and
' fills it through the matching Fill method or FillWhere.
Namespace tblAuftrag_TexteTableAdapters
    ''' <summary>
    ''' The print texts (pre-text, closing text, payment terms) of an order document (table
    ''' Auftrag_Texte; LfdNr holds the document's SonstKey).
    ''' </summary>
    Partial Public Class Auftrag_TexteTableAdapter
        Inherits clsTabellenAdapter

        Public Sub New()
            MyBase.New("Auftrag_Texte", {"AuftragNr", "Status", "LfdNr"}, {"AuftragNr", "Status", "LfdNr", "VText", "SText", "ZText"})
        End Sub

        Public Function FillBy(Tabelle As tblAuftrag_Texte.Auftrag_TexteDataTable, AuftragNr As String, Status As Integer, SonstKey As String) As Integer
            Return FillWhere(Tabelle, "AuftragNr = @AuftragNr AND Status = @Status AND LfdNr = @LfdNr", AuftragNr, Status, SonstKey)
        End Function

        Public Function FillByOhneSonstKey(Tabelle As tblAuftrag_Texte.Auftrag_TexteDataTable, AuftragNr As String, Status As Integer) As Integer
            ' Without the SonstKey condition this returns rows of every LfdNr for that order and
            ' status; texts stored under two SonstKeys both come back.
            Return FillWhere(Tabelle, "AuftragNr = @AuftragNr AND Status = @Status", AuftragNr, Status)
        End Function

        Public Function GetDataByAuftragNrStatusSonstKey(AuftragNr As String, Status As Integer, SonstKey As String) As tblAuftrag_Texte.Auftrag_TexteDataTable
            Dim Tabelle As New tblAuftrag_Texte.Auftrag_TexteDataTable
            FillBy(Tabelle, AuftragNr, Status, SonstKey)
            Return Tabelle
        End Function

        Public Function GetDataByOhneSonstKey(AuftragNr As String, Status As Integer) As tblAuftrag_Texte.Auftrag_TexteDataTable
            Dim Tabelle As New tblAuftrag_Texte.Auftrag_TexteDataTable
            FillByOhneSonstKey(Tabelle, AuftragNr, Status)
            Return Tabelle
        End Function

        Public Function GetDataByAuftragNr(AuftragNr As String) As tblAuftrag_Texte.Auftrag_TexteDataTable
            Dim Tabelle As New tblAuftrag_Texte.Auftrag_TexteDataTable
            FillWhere(Tabelle, "AuftragNr = @AuftragNr", AuftragNr)
            Return Tabelle
        End Function

        Public Function Insert(AuftragNr As String, Status As Integer, SonstKey As String, VText As String, SText As String, ZText As String) As Integer
            ' The six values go to InsertWerte in the order of the constructor's column list, so
            ' SonstKey lands in LfdNr.
            Return InsertWerte(AuftragNr, Status, SonstKey, VText, SText, ZText)
        End Function

        Public Function Delete(Status As Integer, SonstKey As String, AuftragNr As String) As Integer
            ' The values follow the order of the parameters in the statement: status, SonstKey,
            ' then order number, which differs from Insert's argument order.
            Return Ausfuehren("DELETE FROM Auftrag_Texte WHERE Status = @Status AND LfdNr = @LfdNr AND AuftragNr = @AuftragNr", Status, SonstKey, AuftragNr)
        End Function
    End Class
End Namespace
