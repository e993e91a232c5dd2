Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

''' <summary>
''' The account watch's database calls: the shared connector, the liquidity sums, the opening
''' balances of the accounts and the matching of imported movements to open items.
''' </summary>
Public Class KontoüConnect

    ''' <summary>The Quatero connection; its shared members are called through this name.</summary>
    Public Class SqlConnector
        Inherits SqlConnect
    End Class

    ''' <summary>The sums the liquidity window shows.</summary>
    Public Class Liquidität
        Public Property Summe_DebitorenRechnungenOffen As Double
        Public Property Summe_DebitorenGutschriftOffen As Double
        Public Property Summe_KreditorenRechnungenOffen As Double
        Public Property Summe_KreditorenGutschrfitOffen As Double
        Public Property Summe_Kontobestände As Double
        Public Property Summe_Kassenbestände As Double
    End Class

    ''' <summary>Open items per invoice (positive: invoice, negative: credit note) and the balances of the accounts in the cash book.</summary>
    Public Shared Function GetLiquidität() As Liquidität
        Dim liq As New Liquidität
        Dim op As String = "SELECT ISNULL(SUM(CASE WHEN OP > 0 THEN OP ELSE 0 END), 0), ISNULL(SUM(CASE WHEN OP < 0 THEN -OP ELSE 0 END), 0) FROM " &
            "(SELECT SUM(Betrag) * -1 As OP FROM {0} WHERE OPBerechnung=1 GROUP BY {1}) As o"
        Dim dt As DataTable = SqlConnector.GetData(String.Format(op, "DebiVerw_Buchungen", "RechNr"))
        liq.Summe_DebitorenRechnungenOffen = UtilDouble.NZ(dt.Rows(0)(0))
        liq.Summe_DebitorenGutschriftOffen = UtilDouble.NZ(dt.Rows(0)(1))
        dt = SqlConnector.GetData(String.Format(op, "KrediVerw_Buchungen", "RechNr, LiefNr"))
        liq.Summe_KreditorenRechnungenOffen = UtilDouble.NZ(dt.Rows(0)(0))
        liq.Summe_KreditorenGutschrfitOffen = UtilDouble.NZ(dt.Rows(0)(1))
        dt = SqlConnector.GetData("SELECT ISNULL(k.IstKassenkonto, 0) As Kasse, ISNULL(SUM(v.Einzahlung - v.Auszahlung), 0) As Bestand " &
            "FROM KassenbuchVorgänge As v INNER JOIN Auftrag_Kreditoren_KtoStammdaten As k ON v.KontoNr = k.ID " &
            "WHERE k.InKassenbuchAktiv = 1 GROUP BY ISNULL(k.IstKassenkonto, 0)")
        For Each r As DataRow In dt.Rows
            If UtilBool.NZ(r("Kasse")) Then
                liq.Summe_Kassenbestände += UtilDouble.NZ(r("Bestand"))
            Else
                liq.Summe_Kontobestände += UtilDouble.NZ(r("Bestand"))
            End If
        Next
        Return liq
    End Function

    ''' <summary>
    ''' Asks for the opening balance of each account in the cash book that has no entry yet, and
    ''' books it as voucher 0 of its current booking month.
    ''' </summary>
    Public Shared Sub CheckKontenAnfangsbestand()
        Dim dt As DataTable = SqlConnector.GetData("SELECT ID FROM Auftrag_Kreditoren_KtoStammdaten As k WHERE InKassenbuchAktiv = 1 " &
            "AND NOT EXISTS (SELECT * FROM KassenbuchVorgänge As v WHERE v.KontoNr = k.ID)")
        For Each r As DataRow In dt.Rows
            Dim konto As New Konto(UtilInt.NZ(r("ID")))
            konto.Nachlesen()
            konto.BuchungsMonat = konto.GetAktBuchungsMonat()
            Dim frm As New KontoüberwAnfangbest(konto)
            If frm.ShowDialog() = DialogResult.OK Then
                Dim beleg As New KontoBeleg(0, konto.ID, konto.BuchungsMonat)
                beleg.BelegDatum = konto.BuchungsMonat
                If frm.AnfangsBestand < 0 Then beleg.Auszahlung = -frm.AnfangsBestand Else beleg.Einzahlung = frm.AnfangsBestand
                beleg.Verwendungszweck = "Anfangsbestand"
                beleg.Anlegen()
            End If
        Next
    End Sub

    Public Shared Sub OpenEinstellungenDialog()
        ProgramOptionsAufruf.OpenProgramOptions(VorgabeParentNode.Kontoüberwachung.ToString, "Vorgaben", Nothing, Nothing, True, Nothing, ProgramOptionsNavBaum.Evrovan)
    End Sub

    ''' <summary>
    ''' Matches this computer's movements that are not yet assigned to an open item whose invoice
    ''' number stands in the purpose lines: payments in to debtors, payments out to creditors.
    ''' Genauigkeit is 100 when the amount equals the open amount, else 50; only exact matches are
    ''' marked for booking. Returns the number of movements matched.
    ''' </summary>
    Public Shared Function OffenePostenZuordnen() As Integer
        Dim anzahl As Integer
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT * FROM KassenbuchZuordnungen WHERE RechnerId=@RechnerId AND ISNULL(OK, 0) = 0"
        cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId())
        Dim zeilen As DataTable = SqlConnector.GetData(cmd)
        If zeilen.Rows.Count = 0 Then Return 0
        Dim debitoren As DataTable = SqlConnector.GetData("SELECT b.RechNr, MAX(b.KdNr) As Nr, SUM(b.Betrag) * -1 As OPBetrag FROM DebiVerw_Buchungen As b " &
            "WHERE b.OPBerechnung = 1 GROUP BY b.RechNr HAVING SUM(b.Betrag) <> 0")
        Dim kreditoren As DataTable = SqlConnector.GetData("SELECT b.RechNr, b.LiefNr As Nr, SUM(b.Betrag) * -1 As OPBetrag FROM KrediVerw_Buchungen As b " &
            "WHERE b.OPBerechnung = 1 GROUP BY b.RechNr, b.LiefNr HAVING SUM(b.Betrag) <> 0")
        For Each z As DataRow In zeilen.Rows
            Dim betrag As Double = UtilDouble.NZ(z("Betrag"))
            Dim text As String = String.Join(" ", {z("VZ1"), z("VZ2"), z("VZ3"), z("VZ4"), z("VZ5"), z("VZ6")}.Select(Function(o) UtilString.NZ(o)))
            Dim ops As DataTable = If(betrag > 0, debitoren, kreditoren)
            Dim treffer As DataRow = ops.Rows.Cast(Of DataRow).
                Where(Function(o) UtilString.NZ(o("RechNr")) <> "" AndAlso text.IndexOf(UtilString.NZ(o("RechNr")), StringComparison.OrdinalIgnoreCase) >= 0).
                OrderByDescending(Function(o) Math.Abs(UtilDouble.NZ(o("OPBetrag"))) = Math.Abs(betrag)).FirstOrDefault()
            If treffer Is Nothing Then Continue For

            Dim rechNr As String = UtilString.NZ(treffer("RechNr"))
            Dim satz As New KontoZuordsatz(UtilInt.NZ(z("ID")))
            Dim upd As New SqlShortUpdate("KassenbuchZuordnungen", "ID=" & satz.ID)
            If betrag > 0 Then
                Dim debi As New Debitoren.Debitor(rechNr)
                debi.Nachlesen()
                upd.AddFeldWithValue("VerbuchenMit_KdNr", UtilString.NZ(debi.KdNr))
                upd.AddFeldWithValue("RechDatum", debi.RechDatum)
                upd.AddFeldWithValue("RechBetrag", debi.GetRechBetrag())
                upd.AddFeldWithValue("BewArt", If(debi.IsGutschrift, "DebitorGs", "Debitor"))
            Else
                Dim kredi As New Kreditoren.Kreditor(rechNr, UtilInt.NZ(treffer("Nr")))
                kredi.Nachlesen()
                upd.AddFeldWithValue("VerbuchenMit_KdNr", UtilString.NZ(kredi.LiefNr))
                upd.AddFeldWithValue("RechDatum", kredi.RechDatum)
                upd.AddFeldWithValue("RechBetrag", kredi.GetRechBetrag())
                upd.AddFeldWithValue("BewArt", If(kredi.IsGutschrift, "KreditorGs", "Kreditor"))
            End If
            Dim genau As Boolean = Math.Abs(UtilDouble.NZ(treffer("OPBetrag"))) = Math.Abs(betrag)
            upd.AddFeldWithValue("VerbuchenMit_RNr", rechNr)
            upd.AddFeldWithValue("OPBetrag", UtilDouble.NZ(treffer("OPBetrag")))
            upd.AddFeldWithValue("RechWaehrung", Waehrung.GetHauswaehrung().WKZ)
            upd.AddFeldWithValue("Genauigkeit", If(genau, 100, 50))
            upd.AddFeldWithValue("Buchen", genau)
            upd.AddFeldWithValue("Skonto", False)
            upd.AddFeldWithValue("OK", True)
            upd.Execute()
            anzahl += 1
        Next
        Return anzahl
    End Function

    ''' <summary>
    ''' Books each movement of this computer marked for booking as a payment of its open item (and
    ''' the rest as discount where Skonto is ticked) against the given account; an item with nothing
    ''' open any more is left. Returns the number of payments booked.
    ''' </summary>
    Public Shared Function OffenePostenBuchen(ByVal GegenKonto As String) As Integer
        Dim anzahl As Integer
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT * FROM KassenbuchZuordnungen WHERE RechnerId=@RechnerId AND Buchen = 1 AND ISNULL(VerbuchenMit_RNr, '') <> ''"
        cmd.Parameters.AddWithValue("@RechnerId", SqlConnector.GetSqlComputerId())
        For Each z As DataRow In SqlConnector.GetData(cmd).Rows
            Dim betrag As Double = Math.Abs(UtilDouble.NZ(z("Betrag")))
            Dim skonto As Double = If(UtilBool.NZ(z("Skonto")), Math.Abs(UtilDouble.NZ(z("OPBetrag"))) - betrag, 0)
            Dim datum As Date = UtilDate.NZ(z("BuchDatum"), Date.Today)
            Dim text As String = UtilString.Left(UtilString.NZ(z("VZ1")), 100)
            Select Case UtilString.NZ(z("BewArt"))
                Case "Debitor", "DebitorGs"
                    Dim debi As New Debitoren.Debitor(UtilString.NZ(z("VerbuchenMit_RNr")))
                    debi.Nachlesen()
                    If debi.GetOPBetrag() = 0 Then Continue For
                    debi.BuchungEintragen(Debitoren.Allgemein.DebitorEvrovanKonto.Zahlungseingang, betrag, GegenKonto, datum, text)
                    If skonto > 0 Then debi.BuchungEintragen(Debitoren.Allgemein.DebitorEvrovanKonto.Skonto, skonto, GegenKonto, datum, text)
                Case "Kreditor", "KreditorGs"
                    Dim kredi As New Kreditoren.Kreditor(UtilString.NZ(z("VerbuchenMit_RNr")), UtilInt.NZ(z("VerbuchenMit_KdNr")))
                    kredi.Nachlesen()
                    If kredi.GetOPBetrag() = 0 Then Continue For
                    kredi.BuchungEintragen(Kreditoren.Allgemein.KreditorEvrovanKonto.Zahlungsausgang, betrag, GegenKonto, datum, text)
                    If skonto > 0 Then kredi.BuchungEintragen(Kreditoren.Allgemein.KreditorEvrovanKonto.Skonto, skonto, GegenKonto, datum, text)
                Case Else
                    Continue For
            End Select
            anzahl += 1
        Next
        Return anzahl
    End Function

End Class
