Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

''' <summary>
''' Reads one invoice of the debtor ledger (DebiVerw_Rechnungen, DebiVerw_Buchungen) for the order
''' and print parts: the bookings up to BisDatum summed by kind. Amounts are gross as booked; the
''' net amounts follow through the invoice's VAT rate (UST, a percentage or a fraction).
''' </summary>
Public Class DebiAllgemeinConnect

    ''' <summary>
    ''' True when the invoice stands in the ledger. Invoice bookings are stored negative, payments
    ''' and deductions positive; the open amount is the negated sum of the bookings that count for
    ''' it (OPBerechnung). Rates are percentages of the invoiced amount.
    ''' </summary>
    Public Function DebiVerw_GetDebitorWerteNeu(ByVal RechNr As String, ByRef ZahlDatum As Date,
                                                ByRef ZahlBetragNetto As Double, ByRef ZahlBetragBrutto As Double,
                                                ByRef RestBetragNetto As Double, ByRef RestBetragBrutto As Double,
                                                ByRef SkontoNetto As Double, ByRef SkontoBrutto As Double,
                                                ByRef MinderungNetto As Double, ByRef MinderungBrutto As Double,
                                                ByRef Sicherheitseinbehalt As Double, ByRef SicherheitseinbehaltProzent As Double,
                                                ByRef SkontoGebuchtNetto As Double, ByRef SkontoGebuchtBrutto As Double, ByRef SkontoSatzGebucht As Double,
                                                ByRef KundenNr As Integer, ByRef Konto As String,
                                                ByRef RechBetragBrutto As Double, ByRef RechBetragNetto As Double,
                                                ByVal BisDatum As Date) As Boolean
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT KdNr, Konto, UST, DruckBetrag FROM DebiVerw_Rechnungen WHERE RechNr=@RechNr"
        cmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(RechNr))
        Dim Rechnung As DataTable = SqlConnector.GetData(cmd)
        If Rechnung Is Nothing OrElse Rechnung.Rows.Count = 0 Then Return False
        KundenNr = UtilInt.NZ(Rechnung.Rows(0)("KdNr"))
        Konto = UtilString.NZ(Rechnung.Rows(0)("Konto"))
        Dim UST As Double = UtilDouble.NZ(Rechnung.Rows(0)("UST"))
        Dim Faktor As Double = 1 + If(UST > 1, UST / 100, UST)

        cmd = SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT KontoEvrovan, Betrag, Datum, OPBerechnung FROM DebiVerw_Buchungen WHERE RechNr=@RechNr AND Datum<=@Bis"
        cmd.Parameters.AddWithValue("@RechNr", UtilString.NZ(RechNr))
        cmd.Parameters.AddWithValue("@Bis", BisDatum)
        Dim Offen, Rechnungsbetrag, Zahlung, Skonto, Minderung, Sicherheit As Double
        ZahlDatum = #12/31/1899#
        For Each B As DataRow In SqlConnector.GetData(cmd).Rows
            Dim Betrag As Double = UtilDouble.NZ(B("Betrag"))
            If UtilBool.NZ(B("OPBerechnung")) Then Offen -= Betrag
            Select Case UtilString.NZ(B("KontoEvrovan"))
                Case "Schlussrechnung", "Abschlagrechnung", "Gutschrift"
                    Rechnungsbetrag -= Betrag
                Case "Zahlungseingang"
                    Zahlung += Betrag
                    If CDate(B("Datum")) > ZahlDatum Then ZahlDatum = CDate(B("Datum"))
                Case "Skonto"
                    Skonto += Betrag
                Case "Minderung"
                    Minderung += Betrag
                Case "Sicherheit", "Gewährleistung"
                    Sicherheit += Betrag
            End Select
        Next
        If Rechnungsbetrag = 0 Then Rechnungsbetrag = UtilDouble.NZ(Rechnung.Rows(0)("DruckBetrag"))

        RechBetragBrutto = Rechnungsbetrag : RechBetragNetto = Rechnungsbetrag / Faktor
        ZahlBetragBrutto = Zahlung : ZahlBetragNetto = Zahlung / Faktor
        RestBetragBrutto = Offen : RestBetragNetto = Offen / Faktor
        SkontoGebuchtBrutto = Skonto : SkontoGebuchtNetto = Skonto / Faktor
        SkontoBrutto = Skonto : SkontoNetto = Skonto / Faktor
        MinderungBrutto = Minderung : MinderungNetto = Minderung / Faktor
        Sicherheitseinbehalt = Sicherheit
        SkontoSatzGebucht = If(Rechnungsbetrag = 0, 0, Skonto / Rechnungsbetrag * 100)
        SicherheitseinbehaltProzent = If(Rechnungsbetrag = 0, 0, Sicherheit / Rechnungsbetrag * 100)
        Return True
    End Function
End Class
