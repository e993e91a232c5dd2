' Loads the extra position values of one order document, selected by order number, status and
' SonstKey, through the shared table adapter base. The constructor hands the base the table name
' and two column lists: the second adds Wert and lists LfdNr before WertID.
Namespace tblAuftrag_Positionen_SonstDatenTableAdapters
    ''' <summary>
    ''' The extra values of the positions of an order document (table Auftrag_Positionen_SonstDaten).
    ''' </summary>
    Partial Public Class Auftrag_Positionen_SonstDatenTableAdapter
        Inherits clsTabellenAdapter

        Public Sub New()
            MyBase.New("Auftrag_Positionen_SonstDaten", {"AuftragNr", "AuftragStatus", "SonstKey", "LfdZaehler", "WertID", "LfdNr"},
                       {"AuftragNr", "AuftragStatus", "SonstKey", "LfdZaehler", "LfdNr", "WertID", "Wert"})
        End Sub

        Public Function FillByAuftragNr_AuftragStatus_SonstKey(Tabelle As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable,
                                                               AuftragNr As String, AuftragStatus As Integer, SonstKey As String) As Integer
            ' The three values are passed in the order their parameters appear in the clause, and
            ' the row count from FillWhere goes back to the caller.
            Return FillWhere(Tabelle, "AuftragNr = @AuftragNr AND AuftragStatus = @AuftragStatus AND SonstKey = @SonstKey", AuftragNr, AuftragStatus, SonstKey)
        End Function

        Public Function GetDataByAuftragNr_AuftragStatus_SonstKey(AuftragNr As String, AuftragStatus As Integer, SonstKey As String) As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable
            Dim Tabelle As New tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenDataTable
            FillByAuftragNr_AuftragStatus_SonstKey(Tabelle, AuftragNr, AuftragStatus, SonstKey)
            Return Tabelle
        End Function
    End Class
End Namespace
