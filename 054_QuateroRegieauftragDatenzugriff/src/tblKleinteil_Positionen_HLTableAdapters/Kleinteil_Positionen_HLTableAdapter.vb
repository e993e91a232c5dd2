' Reads and writes table Kleinteil_Positionen_HL through KleinteilTableAdapterBase. The lookups by
' KopfNummer only hand the column name and the value to the base's GetDataBy and FillBy.
Namespace tblKleinteil_Positionen_HLTableAdapters

    ''' <summary>Reads and writes the heating-label data of an order's lines (table Kleinteil_Positionen_HL).</summary>
    Partial Public Class Kleinteil_Positionen_HLTableAdapter
        Inherits KleinteilTableAdapterBase(Of tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLDataTable)

        Public Sub New()
            ' The base receives the table name, then the columns KopfNummer and LaufendeNummer.
            MyBase.New("Kleinteil_Positionen_HL", "KopfNummer", "LaufendeNummer")
        End Sub

        Public Overridable Function GetDataByKopfNummer(ByVal KopfNummer As String) As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLDataTable
            Return GetDataBy("KopfNummer", KopfNummer)
        End Function

        Public Overridable Function FillByKopfNummer(ByVal dataTable As tblKleinteil_Positionen_HL.Kleinteil_Positionen_HLDataTable, ByVal KopfNummer As String) As Integer
            Return FillBy(dataTable, "KopfNummer", KopfNummer)
        End Function
    End Class
End Namespace
