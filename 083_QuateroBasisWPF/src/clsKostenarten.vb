' Observable list of cost type rows loaded on construction; each Reload call fetches a new table
' and appends all its rows to the existing items.
Imports Quatero.Basis.DataSets
Public Class clsKostenarten
    Inherits ObjectModel.ObservableCollection(Of tblKostenarten.KostenartenRow)

    Public Sub Reload()
        Dim da As New tblKostenartenTableAdapters.KostenartenTableAdapter
        Dim dt As tblKostenarten.KostenartenDataTable = da.GetData
        For Each R As tblKostenarten.KostenartenRow In dt.Rows
            Me.Add(R)
        Next
    End Sub
    Public Sub New()
        Reload()

    End Sub
End Class
