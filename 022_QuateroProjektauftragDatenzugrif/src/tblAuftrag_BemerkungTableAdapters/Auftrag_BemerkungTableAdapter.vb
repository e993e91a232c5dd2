' Reads the notes of an order through the shared clsTabellenAdapter.
Namespace tblAuftrag_BemerkungTableAdapters
    ''' <summary>
    ''' The notes of an order (table Auftrag_Bemerkung).
    ''' </summary>
    Partial Public Class Auftrag_BemerkungTableAdapter
        Inherits clsTabellenAdapter

        Public Sub New()
            ' Update finds a note by these four key columns, and the order of the column list
            ' fixes the order of the @p parameters in insert and update.
            MyBase.New("Auftrag_Bemerkung", {"AuftragNr", "AuftragStatus", "SonstKey", "LfdNr"},
                       {"AuftragNr", "AuftragStatus", "SonstKey", "LfdNr", "Datum", "Bearbeiter", "Wiedervorlage", "WiedervorlageDatum", "Erfasser", "Notiz"})
        End Sub

        Public Function GetDataByAuftragNr(AuftragNr As String) As tblAuftrag_Bemerkung.Auftrag_BemerkungDataTable
            Dim Tabelle As New tblAuftrag_Bemerkung.Auftrag_BemerkungDataTable
            ' The ORDER BY rides in the condition after WHERE; the single value binds @AuftragNr
            ' and returns the notes of every status and key.
            FillWhere(Tabelle, "AuftragNr = @AuftragNr ORDER BY LfdNr", AuftragNr)
            Return Tabelle
        End Function
    End Class
End Namespace
