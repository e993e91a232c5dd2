' Loads an order's surcharge groups, sorted by Nummer, through the shared table adapter base;
' GetDataBy wraps FillBy in a new table.
Namespace tblAuftrag_ZuschlaggruppenTableAdapters
    ''' <summary>
    ''' An order's own surcharge groups (table Auftrag_ZuschlagGruppen).
    ''' </summary>
    Partial Public Class Auftrag_ZuschlagGruppenTableAdapter
        Inherits clsTabellenAdapter

        Public Sub New()
            MyBase.New("Auftrag_ZuschlagGruppen", {"AuftragNr", "Nummer"}, {"AuftragNr", "Nummer", "Bezeichnung", "Zuschlag", "DM/Min"})
        End Sub

        Public Function FillBy(Tabelle As tblAuftrag_Zuschlaggruppen.Auftrag_ZuschlagGruppenDataTable, AuftragNr As String) As Integer
            ' The ORDER BY is carried in the clause text after the AuftragNr condition, so rows
            ' arrive in ascending Nummer.
            Return FillWhere(Tabelle, "AuftragNr = @AuftragNr ORDER BY Nummer", AuftragNr)
        End Function

        Public Function GetDataBy(AuftragNr As String) As tblAuftrag_Zuschlaggruppen.Auftrag_ZuschlagGruppenDataTable
            Dim Tabelle As New tblAuftrag_Zuschlaggruppen.Auftrag_ZuschlagGruppenDataTable
            FillBy(Tabelle, AuftragNr)
            Return Tabelle
        End Function
    End Class
End Namespace
