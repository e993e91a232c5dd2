' Reads and writes table Kleinteil_MWSTSaetze through KleinteilTableAdapterBase; the two
' KopfNummer methods pass the column name and the value to the base's GetDataBy and FillBy.
Namespace tblKleinteil_MWSTSaetzeTableAdapters

    ''' <summary>Reads and writes the VAT rates of an order (table Kleinteil_MWSTSaetze).</summary>
    Partial Public Class Kleinteil_MWSTSaetzeTableAdapter
        Inherits KleinteilTableAdapterBase(Of tblKleinteil_MWSTSaetze.Kleinteil_MWSTSaetzeDataTable)

        Public Sub New()
            ' The base receives the table name, then the columns KopfNummer and MWSTID.
            MyBase.New("Kleinteil_MWSTSaetze", "KopfNummer", "MWSTID")
        End Sub

        Public Overridable Function GetDataByKopfNummer(ByVal KopfNummer As String) As tblKleinteil_MWSTSaetze.Kleinteil_MWSTSaetzeDataTable
            Return GetDataBy("KopfNummer", KopfNummer)
        End Function

        Public Overridable Function FillByKopfNummer(ByVal dataTable As tblKleinteil_MWSTSaetze.Kleinteil_MWSTSaetzeDataTable, ByVal KopfNummer As String) As Integer
            Return FillBy(dataTable, "KopfNummer", KopfNummer)
        End Function
    End Class
End Namespace
