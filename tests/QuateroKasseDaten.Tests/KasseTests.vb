Imports Quatero.Basis.Datenbank
Imports Quatero.Kasse.Daten
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A sale at the register through its data classes, as the till joins them, read back from the LiBraS database.</summary>
Public Class KasseTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
        ' As the till does at its start.
        KasseConnect.SetDBConnectString(SqlConnect.ConnectionString)
        Vorgabewerte.SqlConnector = New SqlConnector
        Sql("DELETE FROM Kassenzahlungen; DELETE FROM KassenVorgänge; DELETE FROM KassenBelege; DELETE FROM Kassen; DELETE FROM Kasse_NummernkreisSperre")
        Sql("INSERT INTO Kassen (KassenNr, KassenName) VALUES (1, 'Kasse 1')")
    End Sub

    Private Shared Sub Sql(text As String)
        Using cmd As New SqlClient.SqlCommand(text, SqlConnect.GetSqlCon)
            cmd.Parameters.AddWithValue("@Jetzt", Now)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Wert(text As String) As Object
        Return SqlConnect.GetOneValue(New SqlClient.SqlCommand(text))
    End Function

    ''' <summary>
    ''' A receipt of register 1 with one line, paid in cash and booked, as the till does after the
    ''' receipt is opened (the header is put in directly: clsDaten_Belege.Neu shows WPF message boxes,
    ''' which Mono cannot load).
    ''' </summary>
    Private Shared Function Verkauf(nr As Integer, Menge As Double, VK As Double, Mwst As String) As Boolean
        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, ZahlungsZeit, KassiererNummer, Geparkt, Storno, Beleg_VorgangsArt, BelegArt) VALUES (1, " & nr & ", @Jetzt, @Jetzt, 3, 0, 0, 1, 1)")
        Dim pos As New clsDaten_Vorgänge(1, nr)
        If Menge <> 0 Then pos.NeuerVorgang(New ArtikelSatz_Evrovan With {.Text1 = "Buch", .Menge = Menge, .ListenVk = VK, .MwstKz = Mwst}, True)
        Dim zahlung As New clsDaten_Zahlungen(1, nr)
        zahlung.NeueZahlung()
        zahlung.Rows(0).ZahlungsBetrag = Menge * VK
        zahlung.Rows(0).ÜbergabeBetrag = Menge * VK
        zahlung.Rows(0).Speichern()
        Return pos.BelegBuchen(1, nr, Vorgabewerte.eZahlungsArten.Bar, Menge * VK, 0, LagerBuchen:=False, ReservierungUndGsBuchen:=False)
    End Function

    <Fact>
    Public Sub Verkauf_BuchtBelegUndErscheintImAbschluss()
        Assert.True(Verkauf(1, 2, 10, "2"))
        Assert.True(Verkauf(2, 1, 5, "1"))
        Assert.Equal(20.0, New clsDaten_Vorgänge(1, 1).Get_BelegSumme())
        Assert.Equal(5.0, CDbl(Wert("SELECT ZahlungsBetrag FROM Kassenzahlungen WHERE KassenNr = 1 AND BelegNr = 2")))
        Dim abschluss As New AbschlussDaten With {.KassenNr = 1, .Von_Datum = Date.Today, .Bis_Datum = Date.Today.AddDays(1)}
        Assert.Equal(2.0, abschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Kunden_Anzahl))
        Assert.Equal(20.0, abschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.Bücher))
        Assert.Equal(25.0, abschluss.Get_AbschlussDaten(AbschlussDaten.DatenArt_Abschluss.KasseSoll))
    End Sub

    <Fact>
    Public Sub BelegOhnePositionen_WirdNichtGebucht()
        Assert.False(Verkauf(3, 0, 0, "1"))
    End Sub

    ''' <summary>
    ''' A sale broken off after its line was put on is found by the check at the till's start; once
    ''' cancelled the check passes, and the closing's second page lists it as a special receipt.
    ''' </summary>
    <Fact>
    Public Sub AbgebrochenerVerkauf_BeimStartGefunden_StornoAufZweiterSeite()
        Assert.True(Verkauf(1, 2, 10, "2"))
        Dim start As New AbschlussDaten With {.KassenNr = 1}
        Dim bericht As String = Nothing, nr As Integer
        Assert.True(start.BelegOhneAbschlussAufPlausiChecken(bericht, nr, True))

        Sql("INSERT INTO KassenBelege (KassenNr, BelegNr, Datum, ZahlungsZeit, KassiererNummer, Geparkt, Storno, Beleg_VorgangsArt, BelegArt) VALUES (1, 2, @Jetzt, @Jetzt, 3, 0, 0, 1, 1)")
        Call New clsDaten_Vorgänge(1, 2).NeuerVorgang(New ArtikelSatz_Evrovan With {.Text1 = "Buch", .Menge = 1, .ListenVk = 7, .MwstKz = "2"}, True)
        Assert.False(start.BelegOhneAbschlussAufPlausiChecken(bericht, nr, True))
        Assert.Equal(2, nr)
        Assert.Contains("Beleg 2", bericht)

        Sql("UPDATE KassenBelege SET Storno = 1 WHERE KassenNr = 1 AND BelegNr = 2")
        Assert.True(start.BelegOhneAbschlussAufPlausiChecken(bericht, nr, True))
        Call New AbschlussDatenAufbereiten(1, -1, Date.Today, Date.Today.AddDays(1)).KassenAbschlussDatenFuellenZweiteSeite()
        Assert.Equal("2:7", CStr(Wert("SELECT CAST(BelegNr AS NVARCHAR(10)) + ':' + CAST(Betrag AS NVARCHAR(10)) FROM KassenAbschlussDaten WHERE KassenNr = 1 AND Storniert = 1")))
        Assert.Equal(1, CInt(Wert("SELECT COUNT(*) FROM KassenAbschlussDaten WHERE KassenNr = 1")))
    End Sub
End Class
