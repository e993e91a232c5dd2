' Delegates reads of table KleinteilElemente_SonstDaten to the generic KleinteilTableAdapterBase.
' It adds two lookups by KopfNummer, which pass the column name and the value to the base's
' GetDataBy and FillBy.
Namespace tblKleinteilElemente_SonstDatenTableAdapters

    ''' <summary>Reads and writes further values of an order's lines (table KleinteilElemente_SonstDaten).</summary>
    Partial Public Class KleinteilElemente_SonstDatenTableAdapter
        Inherits KleinteilTableAdapterBase(Of tblKleinteilElemente_SonstDaten.KleinteilElemente_SonstDatenDataTable)

        Public Sub New()
            ' The base receives the table name, followed by the three column names KopfNummer,
            ' LfdZaehler and LfdNr in that order.
            MyBase.New("KleinteilElemente_SonstDaten", "KopfNummer", "LfdZaehler", "LfdNr")
        End Sub

        Public Overridable Function GetDataByKopfNummer(ByVal KopfNummer As String) As tblKleinteilElemente_SonstDaten.KleinteilElemente_SonstDatenDataTable
            Return GetDataBy("KopfNummer", KopfNummer)
        End Function

        Public Overridable Function FillByKopfNummer(ByVal dataTable As tblKleinteilElemente_SonstDaten.KleinteilElemente_SonstDatenDataTable, ByVal KopfNummer As String) As Integer
            Return FillBy(dataTable, "KopfNummer", KopfNummer)
        End Function
    End Class
End Namespace
