Imports Quatero.Basis.Datentypen

''' <summary>Fills the key fields of a new payment of a receipt (as Vorgänge does for its lines).</summary>
Public Class Zahlung
    Public Property KassenNr As Integer
    Public Property BelegNr As Integer

    ''' <summary>Next line number of the receipt's payments, now as date, no amounts; cash or the register's default payment type.</summary>
    Public Sub KeyFelderSetzen(ByRef objZahlungRow As KassenZahlungen.KassenzahlungenRow, Optional DefaultZahlArtVerwenden As Boolean = False)
        With objZahlungRow
            .KassenNr = KassenNr
            .BelegNr = BelegNr
            .LfdNr = UtilInt.NZ(Vorgabewerte.SqlConnector.DMax("LfdNr", "KassenZahlungen", "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr), 0) + 1
            .Datum = Date.Now
            .ZahlungsArt = If(DefaultZahlArtVerwenden, CByte(globalVorgaben.DefaultZahlart), CByte(eZahlungsArten.Bar))
            .ZahlungsBetrag = 0
            .ÜbergabeBetrag = 0
            .RückgabeBetrag = 0
            .Skonto = 0
            .SkontoBetrag = 0
            .Easyzvt_HaendlerbelegOptional = False
        End With
    End Sub
End Class
