' Loads every document status row, sorted by StatusNr, through the shared table adapter base.
Namespace tblAuftrag_StatusTableAdapters
    ''' <summary>
    ''' The document statuses and their names (table Auftrag_Status).
    ''' </summary>
    Partial Public Class Auftrag_StatusTableAdapter
        Inherits clsTabellenAdapter

        Public Sub New()
            MyBase.New("Auftrag_Status", {"StatusNr"}, {"StatusNr", "StatusText"})
        End Sub

        Public Function GetDataFuerAuswahl() As tblAuftrag_Status.Auftrag_StatusDataTable
            Dim Tabelle As New tblAuftrag_Status.Auftrag_StatusDataTable
            ' The condition 1 = 1 keeps every row, and the ORDER BY travels in the same clause
            ' text.
            FillWhere(Tabelle, "1 = 1 ORDER BY StatusNr")
            Return Tabelle
        End Function
    End Class
End Namespace
