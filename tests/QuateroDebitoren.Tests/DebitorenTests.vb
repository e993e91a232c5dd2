Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren
Imports Quatero.Debitoren.Allgemein
Imports Xunit

''' <summary>
''' A debtor's invoice dunned (Debitor.MahnstufeErhöhen with the fee of its level) and paid
''' through the payment list of DebiVerwZahlung (GetDebitoren_ZahlungGefiltert, then
''' Debitoren_ZahlungsausgangBuchen), and the cap of the dunning level.
''' </summary>
<Collection("Datenbank")>
Public Class DebitorenTests

    Private Shared Sub Sql(text As String)
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = text
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>An invoice as the order's print books it: its row and its invoice booking.</summary>
    Private Shared Function Rechnung(rechNr As String, kdNr As Integer, betrag As Double) As Debitor
        Sql("INSERT INTO Adressen (Nummer, SuchName, Name1, Gruppe) VALUES (" & kdNr & ", 'K" & kdNr & "', 'Kunde " & kdNr & "', 1)")
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum, Zahlungsziel, Mahnen) VALUES (@RechNr, @KdNr, @RechNr, @Datum, 14, 1)"
        cmd.Parameters.AddWithValue("@RechNr", rechNr)
        cmd.Parameters.AddWithValue("@KdNr", kdNr)
        cmd.Parameters.AddWithValue("@Datum", #1/5/2026#)
        cmd.ExecuteNonQuery()
        Dim d As New Debitor(rechNr)
        d.Nachlesen()
        d.BuchungEintragen(DebitorEvrovanKonto.Schlussrechnung, betrag, "8400", #1/5/2026#, "")
        Return d
    End Function

    <Fact>
    Public Sub EineGemahnteRechnungWirdÜberDieZahlungslisteBezahlt()
        Sql("DELETE FROM DebiVerw_Mahnung_Einstellung")
        Sql("INSERT INTO DebiVerw_Mahnung_Einstellung (Mahnstufe, Karenztage, Gebuehren, Zinsen) VALUES (1, 10, 5, 0)")
        Dim d = Rechnung("R-100", 10100, 1190)

        Assert.True(d.MahnstufeErhöhen())
        Assert.Equal(1, d.GetDebitorMahnstufe())
        Assert.Equal(1195, d.GetOPBetrag())

        ' As the payment view does: fill the list, tick the invoice, save, book.
        Dim filter As New DebiFilter With {.VonKdNr = 10100, .BisKdNr = 10100}
        Dim liste As SqlConnectResult = DebiConnect.GetDebitoren_ZahlungGefiltert(filter, True)
        Dim zeile = liste.DataTable.Rows.Cast(Of DataRow).Single()
        Assert.Equal({1195D, 1}, {CDec(zeile("Zahlbetrag")), CDec(zeile("Mahnstufe"))})
        zeile("Auswahl") = True
        liste.SaveChanges()
        Assert.True(DebiConnect.Debitoren_ZahlungsausgangBuchen(#2/1/2026#, "1200", "8736", "8700", "1250", DebiConnect.DebiZahlTyp.Stapelbuchung, "Bank"))

        Assert.Equal(0, d.GetOPBetrag())
        Assert.Empty(DebiConnect.GetDebitoren_ZahlungGefiltert(filter, True).DataTable.Rows)
        ' A paid invoice is dunned no more.
        Assert.False(d.MahnstufeErhöhen())
        Assert.Equal(1, d.GetDebitorMahnstufe())
    End Sub

    <Fact>
    Public Sub DieMahnstufeEndetBeiDrei()
        Dim d = Rechnung("R-200", 10200, 100)
        For i = 1 To 4
            d.MahnstufeErhöhen()
        Next
        Dim maxErreicht As Boolean
        Assert.Equal(3, d.GetDebitorMahnstufe())
        Assert.Equal(3, d.GetDebitorNextMahnstufe(maxErreicht))
        Assert.True(maxErreicht)
    End Sub

End Class

''' <summary>One SQL Server stand-in for all test classes.</summary>
<CollectionDefinition("Datenbank")>
Public Class DatenbankCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class
