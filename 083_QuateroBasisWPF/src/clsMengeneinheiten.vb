' Observable list of unit rows backed by one cached data table: the first Reload fetches it, later
' calls fill more rows into it.
Imports Quatero.Basis.DataSets
Public Class clsMengeneinheiten
    Inherits ObjectModel.ObservableCollection(Of tblMengeneinheiten.MengenEinheitenRow)
    Private objItems As tblMengeneinheiten.MengenEinheitenDataTable
    Public Sub Reload()
        If objItems Is Nothing Then
            Dim da As New tblMengeneinheitenTableAdapters.MengenEinheitenTableAdapter
            objItems = da.GetData
        Else
            Dim da As New tblMengeneinheitenTableAdapters.MengenEinheitenTableAdapter
            ' Filling without clearing keeps the existing row objects in the table, so the
            ' Contains check below appends only rows not already in the list; nothing is removed.
            da.ClearBeforeFill = False
            da.Fill(objItems)
            da = Nothing
        End If
        ' Erforderliche Einträge anfügen
        For Each R As tblMengeneinheiten.MengenEinheitenRow In objItems.Rows
            If Not Me.Contains(R) Then
                Me.Add(R)
            End If
        Next
    End Sub
    Public Sub New()
        Reload()
    End Sub
End Class
