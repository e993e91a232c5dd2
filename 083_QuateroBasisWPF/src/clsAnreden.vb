' Observable list of the salutation table rows, filled from the table adapter on construction;
' Reload appends a freshly fetched set without removing existing items.
Imports Quatero.Basis.DataSets
Public Class clsAnreden
    Inherits ObjectModel.ObservableCollection(Of tblAnreden.AnredenRow)

    Public Sub Reload()
        Dim da As New tblAnredenTableAdapters.AnredenTableAdapter
        Dim dt As tblAnreden.AnredenDataTable = da.GetData
        For Each R As tblAnreden.AnredenRow In dt.Rows
            Me.Add(R)
        Next
    End Sub
    Public Sub New()
        Reload()

    End Sub
End Class
