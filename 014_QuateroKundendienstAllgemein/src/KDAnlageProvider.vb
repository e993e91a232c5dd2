' Shared helpers that work on a KDAnlage by its id: deleting an anlage together with its equipment
' rows, and setting its locked flag. Both reload the anlage with Nachlesen first, so they act on
' its stored values.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class KDAnlageProvider

  Public Shared Sub AnlageLöschen(ByVal nAnlageID As Integer)
    If nAnlageID <= 0 Then Exit Sub
    Dim oAnlage As New KDAnlage(nAnlageID)
    oAnlage.Nachlesen()
    ' The makro id picks the equipment table, so without one the anlage itself is not deleted
    ' either.
    If oAnlage.MakroID <= 0 Then Exit Sub
    oAnlage.Löschen()

    ' The equipment rows are removed after the anlage record. Every row of this anlage goes, from
    ' the table that belongs to its makro.
    Dim cmd = KDConnect.SqlConnector.CreateSqlCommand
    cmd.CommandText = "DELETE FROM " & KDAusstattungProvider.GetAusstattungsTableName(oAnlage.MakroID) & " WHERE AnlageID=@AnlageID"
    cmd.Parameters.AddWithValue("@AnlageID", nAnlageID)
    cmd.ExecuteNonQuery()
  End Sub

  Public Shared Sub AnlageSetGesperrt(ByVal AnlageID As Integer, ByVal Gesperrt As Boolean)
    Dim oAnlage As New KDAnlage(AnlageID)
    oAnlage.Nachlesen()
    oAnlage.Gesperrt = Gesperrt
    oAnlage.Speichern()
  End Sub

End Class
