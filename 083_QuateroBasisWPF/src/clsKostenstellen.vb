' Observable list of cost centre rows loaded on construction; Reload appends every row of a
' freshly fetched table and removes nothing.
Imports Quatero.Basis.DataSets
Public Class clsKostenstellen
    Inherits ObjectModel.ObservableCollection(Of tblKostenstellen.KostenstellenRow)

    Public Sub Reload()
        Dim da As New tblKostenstellenTableAdapters.KostenstellenTableAdapter
        Dim dt As tblKostenstellen.KostenstellenDataTable = da.GetData
        For Each R As tblKostenstellen.KostenstellenRow In dt.Rows
            Me.Add(R)
        Next
    End Sub
    Public Sub New()
        Reload()

    End Sub
End Class
