' Static helpers that work on all positions of one head at once. They load those positions into a
' KDPositionCollection, insert a collection under a given KopfID through KDPosition.Anlegen, count
' them, and delete either all of them together with their KDPositionsKopf or only the rows marked
' for deletion.
Imports Quatero.Basis.Datentypen

Public Class KDPositionProvider
	''' <summary>
	''' Builds one KDPosition per row, with no ORDER BY, so the list order is whatever the query
	''' returns.
	''' </summary>
	Public Shared Function GetPositionen(ByVal nKopfID As Integer) As KDPositionCollection
           Dim kdPositionen As New KDPositionCollection

           Dim dtData = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_Positionen] WHERE KopfID=" & nKopfID)
           ' When GetData gives Nothing, an empty collection is returned rather than Nothing.
           If Not (dtData Is Nothing) Then
               For Each row As DataRow In dtData.Rows
                   Dim kdPos As New KDPosition

                   kdPos.KopfID = UtilInt.NZ(row.Item("KopfID"))
                   kdPos.ZeilenNr = UtilInt.NZ(row.Item("ZeilenNr"))
                   kdPos.ArtikelIdent = UtilInt.NZ(row.Item("ArtikelIdent"))
                   kdPos.HKZ = UtilString.NZ(row.Item("HKZ"))
                   kdPos.BestellNummer = UtilString.NZ(row.Item("BestellNummer"))
                   kdPos.VK = UtilDouble.NZ(row.Item("VK"))
                   kdPos.Menge = UtilDouble.NZ(row.Item("Menge"))
                   kdPos.Kennziffer = UtilString.NZ(row.Item("Kennziffer"))
                   kdPos.Paket = UtilString.NZ(row.Item("Paket"))
                   kdPos.Löschkennzeichen = UtilBool.NZ(row.Item("Löschkennzeichen"))
                   kdPos.Gedruckt = UtilBool.NZ(row.Item("Gedruckt"))
                   kdPos.Verarbeitet = UtilBool.NZ(row.Item("Verarbeitet"))
                   kdPos.MWST = UtilDouble.NZ(row.Item("MWST"))
                   kdPos.DBKalk = UtilBool.NZ(row.Item("DBKalk"))
                   kdPos.Kurztext = UtilString.NZ(row.Item("Kurztext"))
                   kdPos.Wartung = UtilBool.NZ(row.Item("Wartung"))
                   kdPos.Rechnung = UtilBool.NZ(row.Item("Rechnung"))
                   kdPositionen.Add(kdPos)
               Next
           End If
           Return kdPositionen
	End Function

	''' <summary>
	''' Overwrites KopfID on each passed object before inserting it, so the positions are moved to
	''' the new head. Positions with a ZeilenNr above zero keep that number, and the rest are
	''' numbered one after another. The result is True whenever the loop finishes; an exception from
	''' Anlegen stops the loop with the earlier rows already inserted.
	''' </summary>
	Public Shared Function PositionenAnlegenFürKopfID(ByVal nKopfID As Integer, ByVal nkdPosis As KDPositionCollection) As Boolean

		For Each Position As Quatero.Kundendienst.Allgemein.KDPosition In nkdPosis
			Position.KopfID = nKopfID
			Position.Anlegen()
		Next

		Return True

	End Function

	''' <summary>
	''' Counts every row of the head, including rows whose Löschkennzeichen is set.
	''' </summary>
	Public Shared Function GetAnzahlPositionen(ByVal nKopfID As Integer) As Integer
           Return KDConnect.SqlConnector.DCount("KopfID", "KD_Positionen", "KopfID=" & nKopfID)
       End Function

       ''' <summary>
       ''' Ignores head ids of zero or below, then removes the position rows before deleting the
       ''' matching KDPositionsKopf.
       ''' </summary>
       Public Shared Sub PositionenLöschen(ByVal nKopfID As Integer)
           If nKopfID <= 0 Then Exit Sub

           Dim command = KDConnect.SqlConnector.CreateSqlCommand
           command.CommandText = "DELETE FROM KD_Positionen WHERE KopfID=@KopfID"
           command.Parameters.AddWithValue("@KopfID", nKopfID)
           command.ExecuteNonQuery()

           Dim kdKopf As Quatero.Kundendienst.Allgemein.KDPositionsKopf = New Quatero.Kundendienst.Allgemein.KDPositionsKopf(nKopfID)
           kdKopf.Löschen()
       End Sub

       ''' <summary>
       ''' Removes only rows flagged with Löschkennzeichen, and the head itself stays in place.
       ''' </summary>
       Public Shared Sub PositionenLöschenMitLöschKennzeichen(ByVal nKopfID As Integer)

           Dim command = KDConnect.SqlConnector.CreateSqlCommand
           command.CommandText = "DELETE FROM KD_Positionen WHERE Löschkennzeichen=1 AND KopfID=@KopfID"
           command.Parameters.AddWithValue("@KopfID", nKopfID)
           command.ExecuteNonQuery()
       End Sub
End Class
