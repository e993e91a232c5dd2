' Loads the supplement offer link rows of one order through the shared table adapter base. The
' base receives the table name and two column lists, which are identical here.
Namespace tblAuftrag_Positionen_Angebot_NTTableAdapters
    ''' <summary>
    ''' The links of supplement offer positions to the positions they supplement (table
    ''' Auftrag_Positionen_Angebot_NT).
    ''' </summary>
    Partial Public Class Auftrag_Positionen_Angebot_NTTableAdapter
        Inherits clsTabellenAdapter

        Public Sub New()
            MyBase.New("Auftrag_Positionen_Angebot_NT", {"AuftragNr", "LfdZaehler", "NachtragZuLfdZaehler"},
                       {"AuftragNr", "LfdZaehler", "NachtragZuLfdZaehler"})
        End Sub

        Public Function GetDataByAuftragNr(AuftragNr As String) As tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTDataTable
            Dim Tabelle As New tblAuftrag_Positionen_Angebot_NT.Auftrag_Positionen_Angebot_NTDataTable
            ' The row count from FillWhere is dropped; the filled table is returned instead.
            FillWhere(Tabelle, "AuftragNr = @AuftragNr", AuftragNr)
            Return Tabelle
        End Function
    End Class
End Namespace
