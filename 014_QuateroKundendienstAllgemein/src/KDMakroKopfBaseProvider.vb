' Reads every row of KD_MakrosKopf into a list of KDMakroKopfBase objects, taking only the ID,
' Bezeichnung and Icon.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class KDMakroKopfBaseProvider
    Public Shared Function GetAllMakros() As List(Of KDMakroKopfBase)
        Dim kdMakroKopfBasis As New List(Of KDMakroKopfBase)
        Dim dTbl As DataTable

        dTbl = KDConnect.SqlConnector.GetData("SELECT [MakroID], [Bezeichnung], [Icon] FROM KD_MakrosKopf")

        ' Returns an empty list when the query yields no table. The query has no ORDER BY, so rows
        ' are added in whatever order the database returns them.
        If dTbl IsNot Nothing Then
            For Each dRow As DataRow In dTbl.Rows
                kdMakroKopfBasis.Add(New KDMakroKopfBase With {.MakroID = UtilInt.NZ(dRow("MakroID")),
                                                               .Bezeichnung = UtilString.NZ(dRow("Bezeichnung")),
                                                               .Icon = UtilString.NZ(dRow("Icon"))})
            Next
        End If

        Return kdMakroKopfBasis
    End Function
End Class
