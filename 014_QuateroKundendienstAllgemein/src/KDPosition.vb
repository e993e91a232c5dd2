' Maps one row of the KD_Positionen table to an object and back, with one row for each pair of
' KopfID and ZeilenNr. Anlegen inserts the current property values and hands out the next free
' line number when none is set. Nachlesen refreshes every other property from the stored row that
' matches that key pair. Callers set KopfID before Anlegen, because the line numbering is counted
' within that head.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class KDPosition
       Public Property KopfID As Integer

       Public Property ZeilenNr As Integer

       Public Property ArtikelIdent As Integer

       Public Property HKZ As String

       Public Property BestellNummer As String

       Public Property VK As Double

       Public Property Menge As Double

       Public Property Kennziffer As String

       Public Property Paket As String

       Public Property Löschkennzeichen As Boolean

       Public Property Gedruckt As Boolean

       Public Property Verarbeitet As Boolean

       Public Property MWST As Double

       Public Property DBKalk As Boolean

       Public Property Kurztext As String

       ''' <summary>
       ''' New objects start with Wartung and Rechnung True, so an object that is inserted without
       ''' setting them stores True for both.
       ''' </summary>
       Public Property Wartung As Boolean = True

       Public Property Rechnung As Boolean = True

       ''' <summary>
       ''' Inserts this position as a new row; text values go through NZLeft with a per-column
       ''' length (HKZ 4, BestellNummer 15, Kennziffer 2, Paket 1, Kurztext 40) and numbers and
       ''' flags through NZ.
       ''' </summary>
       Public Sub Anlegen()

           ' insert into table "KD_Positionen"
           Dim command = New SqlShortInsert("KD_Positionen")
           command.AddFeldWithValue("KopfID", KopfID)
           ' A zero or negative line number is replaced before the insert and kept on the object,
           ' so a later Nachlesen finds the new row with the same key.
           If (ZeilenNr <= 0) Then ZeilenNr = GetNeueZeilenNr()
           command.AddFeldWithValue("ZeilenNr", ZeilenNr)
           command.AddFeldWithValue("ArtikelIdent", ArtikelIdent)
           command.AddFeldWithValue("HKZ", UtilString.NZLeft(HKZ, 4))
           command.AddFeldWithValue("BestellNummer", UtilString.NZLeft(BestellNummer, 15))
           command.AddFeldWithValue("VK", UtilDouble.NZ(VK))
           command.AddFeldWithValue("Menge", UtilDouble.NZ(Menge))
           command.AddFeldWithValue("Kennziffer", UtilString.NZLeft(Kennziffer, 2))
           command.AddFeldWithValue("Paket", UtilString.NZLeft(Paket, 1))
           command.AddFeldWithValue("Löschkennzeichen", UtilBool.NZ(Löschkennzeichen))
           command.AddFeldWithValue("Gedruckt", UtilBool.NZ(Gedruckt))
           command.AddFeldWithValue("Verarbeitet", UtilBool.NZ(Verarbeitet))
           command.AddFeldWithValue("MWST", UtilDouble.NZ(MWST))
           command.AddFeldWithValue("DBKalk", UtilBool.NZ(DBKalk))
           command.AddFeldWithValue("Kurztext", UtilString.NZLeft(Kurztext, 40))
           command.AddFeldWithValue("Wartung", UtilBool.NZ(Wartung))
           command.AddFeldWithValue("Rechnung", UtilBool.NZ(Rechnung))
           command.Execute()
       End Sub

       ''' <summary>
       ''' Returns False without touching the database unless both key parts are positive, and also
       ''' when no row matches. KopfID and ZeilenNr themselves are never overwritten.
       ''' </summary>
       Public Function Nachlesen() As Boolean
           If KopfID <= 0 OrElse ZeilenNr <= 0 Then Return False

           Dim command = KDConnect.SqlConnector.CreateSqlCommand
           command.CommandText = "SELECT * FROM KD_Positionen WHERE KopfID=@KopfID AND ZeilenNr=@ZeilenNr"
           command.Parameters.AddWithValue("@KopfID", KopfID)
           command.Parameters.AddWithValue("@ZeilenNr", ZeilenNr)

           Dim data = KDConnect.SqlConnector.GetData(command)
           ' Only the first returned row is read, and on False the properties keep their earlier
           ' values.
           If Not (data Is Nothing) AndAlso data.Rows.Count > 0 Then
               ArtikelIdent = UtilInt.NZ(data.Rows(0).Item("ArtikelIdent"))
               HKZ = UtilString.NZ(data.Rows(0).Item("HKZ"))
               BestellNummer = UtilString.NZ(data.Rows(0).Item("BestellNummer"))
               VK = UtilDouble.NZ(data.Rows(0).Item("VK"))
               Menge = UtilDouble.NZ(data.Rows(0).Item("Menge"))
               Kennziffer = UtilString.NZ(data.Rows(0).Item("Kennziffer"))
               Paket = UtilString.NZ(data.Rows(0).Item("Paket"))
               Löschkennzeichen = UtilBool.NZ(data.Rows(0).Item("Löschkennzeichen"))
               Gedruckt = UtilBool.NZ(data.Rows(0).Item("Gedruckt"))
               Verarbeitet = UtilBool.NZ(data.Rows(0).Item("Verarbeitet"))
               MWST = UtilDouble.NZ(data.Rows(0).Item("MWST"))
               DBKalk = UtilBool.NZ(data.Rows(0).Item("DBKalk"))
               Kurztext = UtilString.NZ(data.Rows(0).Item("Kurztext"))
               Wartung = UtilBool.NZ(data.Rows(0).Item("Wartung"))
               Rechnung = UtilBool.NZ(data.Rows(0).Item("Rechnung"))
               Return True
           Else
               Return False
           End If
       End Function

       Private Function GetNeueZeilenNr() As Integer
           Return UtilInt.NZ(KDConnect.SqlConnector.DMax("ZeilenNr", "KD_Positionen", "KopfID=" & KopfID)) + 1
       End Function
   End Class
