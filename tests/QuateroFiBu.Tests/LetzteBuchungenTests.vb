' Tests undoing this workstation's last payment run in LetzteBuchungen. SqlWert runs any statement
' with @RechnerId bound to this computer's id, and it serves inserts, procedure calls and reads
' alike. The debtor test books an invoice of -119, paid with 115 and a 4 discount through
' Debitoren_ZahlungsausgangBuchen, then resets the run in the form. The creditor test shows that
' undoing a supplier run brings back the discount suggestion the run had replaced.
Imports Quatero.FiBu
Imports Xunit

''' <summary>The last payment run of this workstation listed and undone in LetzteBuchungen (Debitoren_/Kreditoren_BuchungenRueckgaengig).</summary>
Partial Public Class FiBuExportTests

    Private Shared Function SqlWert(text As String) As Object
        Dim cmd = FiBuConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = text
        ' The parameter is added to every statement, whether or not that statement refers to it.
        cmd.Parameters.AddWithValue("@RechnerId", FiBuConnect.SqlConnector.GetSqlComputerId())
        Return cmd.ExecuteScalar()
    End Function

    <Fact>
    Public Sub EineGebuchteZahlungWirdZurueckgesetzt()
        SqlWert("INSERT INTO DebiVerw_Buchungen (KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, OPBerechnung, FiBuGebucht) VALUES (20, 'V-9', 'R-9', '2026-01-05', -119, '8400', 'Schlussrechnung', 1, 0)")
        ' The payment list of DebiVerwZahlung, ticked and booked for this workstation.
        SqlWert("INSERT INTO DebiVerw_TempAuswahlErweitert (RechnerId, Auswahl, RechNr, KdNr, VorgNr, Zahlbetrag, SkontoEingabe) VALUES (@RechnerId, 1, 'R-9', 20, 'V-9', 115, 4)")
        ' The run books the ticked rows of the temp selection that carry this workstation's
        ' RechnerId.
        SqlWert("EXEC Debitoren_ZahlungsausgangBuchen @ZahlDatum = '2026-02-01', @ZahlGegenKonto = '1200', @SkontoGegenKonto = '8736', @MinderungGegenKonto = '8700', @SicherheitGegenKonto = '1250', @RechnerId = @RechnerId, @ZahlTyp = 1, @Konto = 'Bank'")
        ' Three rows are the invoice plus the payment of 115 and the discount of 4, which together
        ' clear the -119.
        Assert.Equal(3, CInt(SqlWert("SELECT COUNT(*) FROM DebiVerw_Buchungen WHERE RechNr = 'R-9'")))

        Using frm As New LetzteBuchungen(LetzteBuchungen.Ansicht.Debitorbuchungen)
            frm.Show()
            Dim grid = CType(frm.Controls.Find("grdBuchungen", True)(0), DataGridView)
            ' The grid lists the run's two new rows, not the invoice that existed before.
            Assert.Equal({"Eingefügt", "Eingefügt"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("SqlTyp").Value)).ToArray())
            CType(frm.Controls.Find("btnZuruecksetzen", True)(0), Button).PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        ' Only the invoice is left, open again; the run is no longer listed.
        Assert.Equal(-119D, CDec(SqlWert("SELECT SUM(Betrag) FROM DebiVerw_Buchungen WHERE RechNr = 'R-9'")))
        ' The reset also clears this workstation's booking log, so the run cannot be listed again.
        Assert.Equal(0, CInt(SqlWert("SELECT COUNT(*) FROM DebiVerw_Buchungslog WHERE RechnerId = @RechnerId")))
    End Sub

    <Fact>
    Public Sub EinZahlungslaufAnDenLieferantenBringtDenSkontovorschlagZurueck()
        ' The discount suggestion of 3 is tagged SkontoVorschlag. With the payment of 97 below, it
        ' covers a total of 100.
        SqlWert("INSERT INTO KrediVerw_Buchungen (RechNr, LiefNr, VorgNr, Datum, Betrag, KontoFiBu, KontoEvrovan, OPBerechnung, FiBuGebucht, Tag) VALUES ('L-7', 30, 'NO_Vorg', '2026-01-05', 3, '3736', 'Skonto', 1, 0, 'SkontoVorschlag')")
        SqlWert("INSERT INTO KrediVerw_Temp_RechnungAuswahlErweitert (RechnerId, Auswahl, RechNr, LiefNr, Zahlbetrag) VALUES (@RechnerId, 1, 'L-7', 30, 97)")
        SqlWert("EXEC Kreditoren_ZahlungsausgangBuchen @ZahlDatum = '2026-02-01', @ZahlGegenKonto = '1200', @SkontoGegenKonto = '3736', @MinderungGegenKonto = '3700', @RechnerId = @RechnerId, @ZahlTyp = 1, @Konto = 'Bank'")
        ' After the run, the first row read for L-7 carries Zahlungsausgang.
        Assert.Equal("Zahlungsausgang", SqlWert("SELECT KontoEvrovan FROM KrediVerw_Buchungen WHERE RechNr = 'L-7'"))

        Using frm As New LetzteBuchungen(LetzteBuchungen.Ansicht.Kreditorbuchungen)
            frm.Show()
            CType(frm.Controls.Find("btnZuruecksetzen", True)(0), Button).PerformClick()
        End Using
        ' The payment is gone, the discount suggestion the run had removed stands again.
        Assert.Equal("SkontoVorschlag|3", SqlWert("SELECT Tag FROM KrediVerw_Buchungen WHERE RechNr = 'L-7'") & "|" & CInt(SqlWert("SELECT SUM(Betrag) FROM KrediVerw_Buchungen WHERE RechNr = 'L-7'")))
    End Sub
End Class
