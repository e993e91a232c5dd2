' Holds one equipment row of an anlage and inserts, reads and deletes it in a per-makro table. The
' table name comes from KDAusstattungProvider.GetAusstattungsTableName. Each method takes the
' makro id because the row does not store it. Besides the fixed columns, a row has a varying set
' of columns whose names start with "Feld". These are kept in Felder, keyed by a running number.
' Nachlesen fills Felder from the table, and Anlegen writes them back by their column names.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class KDAusstattung

  Public Sub New()
    Me.Felder = New KDAusstattungFeldCollection
  End Sub

  Public Property ID As Int32 'Zeilenindex in der Datenbank
  Public Property AnlageID As Int32 'Fremdschlüssel Anlage
  Public Property ZeilenNr As Int32 'Zeilennummer der Ausstattung
  Public Property Bezeichnung As String 'Bezeichnung der Ausstattung
  Public Property Felder As KDAusstattungFeldCollection

  Public Sub Anlegen(ByVal nMakroID As Integer)
    Dim oSql As New SqlShortInsert(KDAusstattungProvider.GetAusstattungsTableName(nMakroID))
    oSql.AddFeldWithValue("AnlageID", Me.AnlageID)
    oSql.AddFeldWithValue("ZeilenNr", Me.ZeilenNr)
    ' Bezeichnung is cut to at most 30 characters before the insert.
    oSql.AddFeldWithValue("Bezeichnung", UtilString.NZLeft(Me.Bezeichnung, 30))
    For Each oFeld As KDAusstattungFeld In Me.Felder
      ' Each Feld is written to the column named in DBFeldName, so Felder must hold only column
      ' names that exist in this makro's table.
      oSql.AddFeldWithValue(oFeld.DBFeldName, oFeld.Wert)
    Next
    oSql.Execute()
  End Sub

  Public Sub Nachlesen(ByVal nMakroID As Integer)
    ' Without a positive ID and makro id nothing is read, and the properties keep their current
    ' values.
    If Me.ID <= 0 OrElse nMakroID <= 0 Then Exit Sub
    Dim dataTab As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [" & KDAusstattungProvider.GetAusstattungsTableName(nMakroID) & "] WHERE ID=" & Me.ID)
    If Not dataTab Is Nothing AndAlso dataTab.Rows.Count > 0 Then
      Me.AnlageID = UtilInt.NZ(dataTab.Rows(0).Item("AnlageID"))
      Me.ZeilenNr = UtilInt.NZ(dataTab.Rows(0).Item("ZeilenNr"))
      Me.Bezeichnung = UtilString.NZ(dataTab.Rows(0).Item("Bezeichnung"))
      ' Offset counts every column, so the value is read by position, while FeldNummer counts only
      ' Feld columns. For example, columns ID, AnlageID, ZeilenNr, Bezeichnung, Feld1 give Feld1
      ' offset 4 and FeldNummer 1.
      Dim Offset As Integer = 0
      Dim FeldNummer As Integer = 1
      Me.Felder.Clear()
      Dim oFeld As KDAusstattungFeld
      For Each oColumn As DataColumn In dataTab.Columns
        ' The prefix is compared in upper case, so "Feld2", "FELD2" and "feld2" all count as Feld
        ' columns.
        If Not oColumn Is Nothing AndAlso UtilString.Left(oColumn.ColumnName.ToUpper, 4) = "Feld".ToUpper Then
          oFeld = New KDAusstattungFeld
          oFeld.FeldNummer = FeldNummer
          oFeld.DBFeldName = oColumn.ColumnName
          oFeld.DBFeldTyp = oColumn.DataType
          oFeld.Wert = dataTab.Rows(0).Item(Offset)
          Me.Felder.Add(oFeld)
          FeldNummer = FeldNummer + 1
        End If
        Offset = Offset + 1
      Next
    End If
  End Sub

  Public Sub Löschen(ByVal nMakroID As Integer)
    ' The delete matches on AnlageID and ZeilenNr, not on ID, so every row with that pair is
    ' removed.
    If Me.AnlageID <= 0 OrElse Me.ZeilenNr <= 0 OrElse nMakroID <= 0 Then Exit Sub
    Dim cmd = KDConnect.SqlConnector.CreateSqlCommand
    cmd.CommandText = "DELETE FROM [" & KDAusstattungProvider.GetAusstattungsTableName(nMakroID) & "]  WHERE AnlageID=@AnlageID" & " AND ZeilenNr=@ZeilenNr"
    cmd.Parameters.AddWithValue("@AnlageID", Me.AnlageID)
    cmd.Parameters.AddWithValue("@ZeilenNr", Me.ZeilenNr)
    cmd.ExecuteNonQuery()
  End Sub

End Class
