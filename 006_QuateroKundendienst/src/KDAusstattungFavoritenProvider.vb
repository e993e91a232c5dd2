Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen

''' <summary>
''' Favourites of an equipment macro: rows of the macro's table with a negative AnlageID, which
''' the equipment input offers for reuse.
''' </summary>
Public Class KDAusstattungFavoritenProvider

    ''' <summary>The next free favourite ID, counting down from -1.</summary>
    Public Shared Function GetNeueFavoritenID(ByVal MakroID As Integer) As Integer
        Dim Tabelle As String = KDAusstattungProvider.GetAusstattungsTableName(MakroID)
        Return Math.Min(UtilInt.NZ(KDConnect.SqlConnector.GetOneValue("SELECT MIN(AnlageID) FROM [" & Tabelle & "] WHERE AnlageID<0")), 0) - 1
    End Function

    ''' <summary>Copies the equipment row with that ID as a new favourite.</summary>
    Public Shared Sub FavoritAnlegen(ByVal MakroID As Integer, ByVal AusstattungID As Integer)
        Dim Tabelle As String = KDAusstattungProvider.GetAusstattungsTableName(MakroID)
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        Cmd.CommandText = "SELECT * FROM [" & Tabelle & "] WHERE ID=@ID"
        Cmd.Parameters.AddWithValue("@ID", AusstattungID)
        Dim dT As DataTable = KDConnect.SqlConnector.GetData(Cmd)
        If dT Is Nothing OrElse dT.Rows.Count = 0 Then Return

        Dim Insert As New Quatero.Basis.Datenbank.SqlShortInsert(Tabelle)
        For Each Spalte As DataColumn In dT.Columns
            Select Case Spalte.ColumnName.ToUpper
                Case "ID"
                Case "ANLAGEID"
                    Insert.AddFeldWithValue("AnlageID", GetNeueFavoritenID(MakroID))
                Case Else
                    Insert.AddFeldWithValue(Spalte.ColumnName, dT.Rows(0)(Spalte))
            End Select
        Next
        Insert.Execute()
    End Sub

End Class
