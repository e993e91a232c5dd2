' Represents one invoice receivable, keyed by its invoice number, and reads and writes its rows in
' the DebiVerw_ tables through DebiConnect.SqlConnector. Its methods move keys and remarks across
' bookings, securities and credit notes. They derive print-currency amounts, late-payment interest
' and dunning fees, build payment-slip references and code lines with a table-driven check digit,
' and compose payment-purpose texts from templates. Most shared overloads build a temporary
' Debitor from a RechNr and delegate to it; the ones that need customer, transaction or dates call
' Nachlesen first, because the constructor fills only m_RechNr. MahnungDrucken ties several of
' these together by filling a per-computer selection table before it shows the print dialog.
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.FiBu

''' <summary>
''' Customer, transaction, dates and RechnungVon live in base-class fields that are filled only by
''' Nachlesen or by explicit assignment, so any method reading them needs one of those first.
''' </summary>
Public Class Debitor
    Inherits Quatero.Debitoren.Allgemein.DebitorBase

#Region "Konstruktoren"

    'Standartkonstruktor
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets only the invoice number, which every query below filters by; all other fields stay
    ''' unset until Nachlesen runs.
    ''' </summary>
    Public Sub New(RechNr As String)
        m_RechNr = RechNr
    End Sub
#End Region

    Public Function IsGutschrift() As Boolean
        Dim tmp As String
        ' Single quotes in the number are doubled so the value stays inside the SQL literal; one
        ' matching booking on the credit note account is enough for True.
        tmp = Datentypen.UtilString.NZ(DebiConnect.SqlConnector.DLookUp("RechNr", "DebiVerw_Buchungen", "KontoEvrovan='" & FiBuKonten.D_GUTSCHRIFT & "' AND RechNr='" & Replace(m_RechNr, "'", "''") & "'"))
        If Datentypen.UtilString.IsStringLeer(tmp) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Counts bookings on the final-invoice and partial-invoice accounts together. For example, one
    ''' Abschlag plus one Schluss gives 2 and so True, while a lone Schluss gives 1 and so False.
    ''' </summary>
    Public Function IsSplittRechnung() As Boolean

        Dim retTable As DataTable = DebiConnect.SqlConnector.GetData("SELECT isnull(COUNT(*), 0) As Anzahl " _
                                & "FROM DebiVerw_Buchungen " _
                                & "WHERE RechNr='" & Replace(Me.m_RechNr, "'", "''") & "' " _
                                & "AND (KontoEvrovan='" & FiBuKonten.D_SCHLUSSRECHNUNG & "' " _
                                & "OR KontoEvrovan='" & FiBuKonten.D_ABSCHLAGRECHNUNG & "')")

        If Datentypen.UtilInt.NZ(retTable.Rows(0)("Anzahl")) > 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' No Nachlesen is needed here because the check uses only RechNr.
    ''' </summary>
    Public Shared Function IsSplittRechnung(RechNr As String) As Boolean
        Dim debitorObj As Debitor
        debitorObj = New Debitor(RechNr)
        Return debitorObj.IsSplittRechnung
    End Function

    ''' <summary>
    ''' Renames the invoice number in bookings, securities and booked credit notes, including the
    ''' rows where this number appears as the credit note number GsNr. One command object is reused
    ''' and only CommandText changes, so both parameters apply to all four statements. This method
    ''' does not change m_RechNr, so the object keeps the old number afterwards.
    ''' </summary>
    Public Sub BuchungenAnpassen(NeueRechNr As String)
        Dim sqlComm As SqlClient.SqlCommand
        sqlComm = New SqlClient.SqlCommand
        sqlComm.Connection = DebiConnect.SqlConnector.GetSqlCon

        sqlComm.Parameters.AddWithValue("@NeueRechNr", NeueRechNr)
        sqlComm.Parameters.AddWithValue("@RechNr", Me.RechNr)


        sqlComm.CommandText = "UPDATE DebiVerw_Buchungen SET RechNr=@NeueRechNr WHERE RechNr=@RechNr"
        sqlComm.ExecuteNonQuery()
        sqlComm.CommandText = "UPDATE DebiVerw_Sicherheiten SET RechNr=@NeueRechNr WHERE RechNr=@RechNr"
        sqlComm.ExecuteNonQuery()
        sqlComm.CommandText = "UPDATE DebiVerw_VerbuchteGutschriften SET RechNr=@NeueRechNr WHERE RechNr=@RechNr"
        sqlComm.ExecuteNonQuery()
        sqlComm.CommandText = "UPDATE DebiVerw_VerbuchteGutschriften SET GsNr=@NeueRechNr WHERE GsNr=@RechNr"
        sqlComm.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Reassigns every booking and security of this invoice to another transaction number; only
    ''' these two tables are touched.
    ''' </summary>
    Public Sub VorgangsNrÄndern(NeueVorgNr As String)
        Dim sqlComm As SqlClient.SqlCommand
        sqlComm = New SqlClient.SqlCommand
        sqlComm.Connection = DebiConnect.SqlConnector.GetSqlCon
        sqlComm.Parameters.AddWithValue("@NeueVorgNr", NeueVorgNr)
        sqlComm.Parameters.AddWithValue("@RechNr", Me.RechNr)

        sqlComm.CommandText = "UPDATE DebiVerw_Buchungen SET VorgNr=@NeueVorgNr WHERE RechNr=@RechNr"
        sqlComm.ExecuteNonQuery()
        sqlComm.CommandText = "UPDATE DebiVerw_Sicherheiten SET VorgNr=@NeueVorgNr WHERE RechNr=@RechNr"
        sqlComm.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as VorgangsNrÄndern and moves bookings and securities to another
    ''' customer number.
    ''' </summary>
    Public Sub KundenNrÄndern(NeueKdNr As Integer)
        Dim sqlComm As SqlClient.SqlCommand
        sqlComm = New SqlClient.SqlCommand
        sqlComm.Connection = DebiConnect.SqlConnector.GetSqlCon
        sqlComm.Parameters.AddWithValue("@NeueKdNr", NeueKdNr)
        sqlComm.Parameters.AddWithValue("@RechNr", Me.RechNr)

        sqlComm.CommandText = "UPDATE DebiVerw_Buchungen SET KdNr=@NeueKdNr WHERE RechNr=@RechNr"
        sqlComm.ExecuteNonQuery()
        sqlComm.CommandText = "UPDATE DebiVerw_Sicherheiten SET KdNr=@NeueKdNr WHERE RechNr=@RechNr"
        sqlComm.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes the external remark to the invoice row, then mirrors it into m_ExtBemerkung so the
    ''' object matches the database without a reload.
    ''' </summary>
    Public Sub ExtBemerkungAnpassen(ExtBemerkung As String)

        Dim sqlComm As SqlClient.SqlCommand
        sqlComm = New SqlClient.SqlCommand
        sqlComm.Connection = DebiConnect.SqlConnector.GetSqlCon
        sqlComm.CommandText = "UPDATE DebiVerw_Rechnungen SET " _
                                & "ExtBemerkung=@ExtBemerkung " _
                                & "WHERE RechNr=@RechNr"

        sqlComm.Parameters.AddWithValue("@ExtBemerkung", ExtBemerkung)
        sqlComm.Parameters.AddWithValue("@RechNr", m_RechNr)
        sqlComm.ExecuteNonQuery()

        m_ExtBemerkung = ExtBemerkung
    End Sub

    Public Shared Sub ExtBemerkungAnpassen(RechNr As String, ExtBemerkung As String)
        Dim debi As Debitor
        debi = New Debitor(RechNr)
        debi.ExtBemerkungAnpassen(ExtBemerkung)
    End Sub

    ''' <summary>
    ''' Converts the amount with the currency factor of WKZ, stores the result as DruckBetrag and
    ''' returns it. For example, RechBetrag -500 with FaktorEUR 1.1 stores and returns -550.
    ''' </summary>
    Public Function DruckBetragEintragen(RechBetrag As Double, WKZ As String) As Double
        Dim DruckBetrag As Double
        Dim sqlComm As SqlClient.SqlCommand

        Dim Waehrung As Basis.Waehrung
        Waehrung = Basis.Waehrung.GetWaehrung(WKZ)
        ' An unknown currency code comes back with WKZID -1; its factor is forced to 1, so the
        ' amount is stored unchanged.
        If Waehrung.WKZID = -1 Then
            Waehrung.FaktorEUR = 1
        End If
        'mit EURO multiplizieren
        DruckBetrag = RechBetrag * Waehrung.FaktorEUR

        sqlComm = New SqlClient.SqlCommand
        sqlComm.Connection = DebiConnect.SqlConnector.GetSqlCon
        sqlComm.CommandText = "UPDATE DebiVerw_Rechnungen SET " _
                                & "DruckBetrag=@DruckBetrag " _
                                & "WHERE RechNr=@RechNr"
        sqlComm.Parameters.AddWithValue("@DruckBetrag", DruckBetrag)
        sqlComm.Parameters.AddWithValue("@RechNr", m_RechNr)
        sqlComm.ExecuteNonQuery()

        m_ExtBemerkung = ExtBemerkung

        Return DruckBetrag
    End Function


    ''' <summary>
    ''' RechBetrag arrives as a String and is converted implicitly to Double when it is passed on,
    ''' so it must parse as a number in the current culture.
    ''' </summary>
    Public Shared Function DruckBetragEintragen(RechNr As String, RechBetrag As String, WKZ As String) As Double
        Dim debi As Debitor
        debi = New Debitor(RechNr)
        Return debi.DruckBetragEintragen(RechBetrag, WKZ)
    End Function


    ''' <summary>
    ''' Turns a home-currency amount into a print-currency amount, using the ratio between the
    ''' stored DruckBetrag and the sum of the invoice's Abschlag, Schluss and Gutschrift bookings.
    ''' </summary>
    Public Function GetDruckwährungBetrag(Hausbetrag As Double) As Double

        Dim ZahlBetrag As Double
        Dim tmpDruckBetrag As Double
        Dim tmpZahlBetrag As Double
        Dim tmpUmrechnungskurs As Double


        tmpZahlBetrag = Hausbetrag

        Dim Statement As String

        Statement = "SELECT DruckBetrag " _
                    & "FROM DebiVerw_Rechnungen " _
                    & "WHERE RechNr='" & Replace(Me.RechNr, "'", "''") & "'"
        tmpDruckBetrag = Datentypen.UtilDouble.NZ(DebiConnect.SqlConnector.GetOneValue(Statement))

        Statement = "SELECT SUM(Betrag) AS SummeBetrag " _
                                & "FROM DebiVerw_Buchungen " _
                                & "WHERE RechNr='" & Replace(Me.RechNr, "'", "''") & "' " _
                                & "AND (KontoEvrovan='Abschlagrechnung' " _
                                & "OR KontoEvrovan='Schlussrechnung' " _
                                & "OR KontoEvrovan='Gutschrift')"
        tmpZahlBetrag = Datentypen.UtilDouble.NZ(DebiConnect.SqlConnector.GetOneValue(Statement))
        ' If either value is zero the method returns 0, which also keeps the rate calculation away
        ' from a zero denominator.
        If Datentypen.UtilDouble.NZ(tmpZahlBetrag, 0) = 0 OrElse Datentypen.UtilDouble.NZ(tmpDruckBetrag, 0) = 0 Then
            Return 0
        Else
            tmpUmrechnungskurs = GetUmrechnungskursHausZuDruck(tmpZahlBetrag, tmpDruckBetrag)
            ' For example, a booking sum of 1000 and a DruckBetrag of 1100 give a rate of 1.1, so
            ' a Hausbetrag of 250 becomes 275.
            ZahlBetrag = Hausbetrag * tmpUmrechnungskurs

            ' Abs drops the sign, so negative and positive inputs give the same result.
            Return Math.Round(Math.Abs(ZahlBetrag), 2)
        End If
    End Function

    ''' <summary>
    ''' The steps reduce algebraically to AltDruckwährungsbetrag / AltHauswährungsbetrag. For
    ''' example, with Haus 100 and Druck 120: Differenz 20, tmpSum100 16.667, tmpSum0Komma0_Neu
    ''' 83.333, rate 100 / 83.333 = 1.2. A home value of 0 would make tmpSum0Komma0_Neu zero and the
    ''' Double rate infinite.
    ''' </summary>
    Private Function GetUmrechnungskursHausZuDruck(AltHauswährungsbetrag As Double, AltDruckwährungsbetrag As Double) As Double
        Dim AltDruckwährungsbetrag_Alt As Double
        Dim DifferenzBetrag As Double
        Dim tmpSum100 As Double
        Dim tmpSum0Komma0_Neu As Double
        Dim tmpUmrechnungskurs As Double

        AltDruckwährungsbetrag_Alt = AltHauswährungsbetrag
        AltDruckwährungsbetrag = AltDruckwährungsbetrag

        DifferenzBetrag = AltDruckwährungsbetrag - AltDruckwährungsbetrag_Alt
        tmpSum100 = DifferenzBetrag * 100 / AltDruckwährungsbetrag
        tmpSum0Komma0_Neu = 100 - tmpSum100
        tmpUmrechnungskurs = 100 / tmpSum0Komma0_Neu

        Return tmpUmrechnungskurs
    End Function


    ''' <summary>
    ''' Concatenates UBSKundenidentNr, KdNr padded to six digits, and RechNr left-padded with zeros
    ''' to 14 characters or cut to its first 14, then appends one check digit over the whole string.
    ''' For example, KdNr 123 and RechNr "4711" add "000123" and "00000000004711". Any non-digit
    ''' text in the combined string makes the check digit "0".
    ''' </summary>
    Public Function GetUBSReferenznummer(ÜberwProv As FiBu.ÜberweisungDruckProvider) As String
        Dim KundenidentNr As String
        Dim RechNummer As String

        KundenidentNr = ÜberwProv.UBSKundenidentNr
        RechNummer = Format(Me.KdNr, "000000") & IIf(Len(Me.RechNr) < 14, Datentypen.UtilString.RepeatString(14 - Len(Me.RechNr), "0") & Me.RechNr, Left(Me.RechNr, 14))

        Dim ret As String
        ret = KundenidentNr & RechNummer
        ret = ret & UBSPrüfzifferBerechnung(ret)
        Return ret
    End Function

    ''' <summary>
    ''' Joins the amount block (prefix "01", eight integer digits, two cent digits, check digit,
    ''' "&gt;") with the reference block (reference, "+ ", participant number, "&gt;"). Negative
    ''' amounts are encoded as zero. For example, 1234.56 gives "010000123456", then its check digit
    ''' and "&gt;".
    ''' </summary>
    Public Function GetUBSCodeZeileLang(ÜberwProv As FiBu.ÜberweisungDruckProvider, Betrag As Double, nUBSReferenznummer As String) As String
        Dim CharRechnungsbetrag As String
        Dim CharSchreiberlaubnisNr As String
        Dim Rechnungsbetrag As Double
        Dim Rechnungsbetrag_Nachkomma As Double

        'Endziffer des Rechnungsbetrages in Form von Rappen
        If Betrag < 0 Then
            Betrag = 0
        End If
        Rechnungsbetrag = Fix(Betrag)
        ' Cents are the fractional part times 100; Format "00" rounds this Double, so a value such
        ' as 55.9999 still prints as 56.
        Rechnungsbetrag_Nachkomma = (Betrag - Rechnungsbetrag) * 100
        CharRechnungsbetrag = "01" & Format(Rechnungsbetrag, "00000000") _
                                & Format(Rechnungsbetrag_Nachkomma, "00")
        CharRechnungsbetrag = CharRechnungsbetrag & UBSPrüfzifferBerechnung(CharRechnungsbetrag) & ">"

        CharSchreiberlaubnisNr = nUBSReferenznummer & "+ " & ÜberwProv.ESRTeilnehmerNr & ">"

        Return CharRechnungsbetrag & CharSchreiberlaubnisNr
    End Function


    ''' <summary>
    ''' Returns one check digit character. Non-numeric input and any exception both yield "0", while
    ''' an empty string passes the guard and goes straight to the table lookup.
    ''' </summary>
    Public Function UBSPrüfzifferBerechnung(S As String) As String
        Dim PZCol As Collection
        Dim PZ As String

        PZCol = New Collection

        Try
            If S <> "" And IsNumeric(S) = False Then
                UBSPrüfzifferBerechnung = "0"
                Exit Function
            End If

            ' These ten rows form the lookup table. Collection indexes start at 1, so the row for
            ' carry r is PZCol(r + 1) in the recursion.
            PZCol.Add("09468271350")
            PZCol.Add("94682713509")
            PZCol.Add("46827135098")
            PZCol.Add("68271350947")
            PZCol.Add("82713509466")
            PZCol.Add("27135094685")
            PZCol.Add("71350946824")
            PZCol.Add("13509468273")
            PZCol.Add("35094682712")
            PZCol.Add("50946827131")

            PZ = SUB_UBSPrüfzifferBerechnung(0, S, PZCol)
            UBSPrüfzifferBerechnung = PZ
        Catch ex As Exception
            UBSPrüfzifferBerechnung = "0"
        End Try
    End Function

    ''' <summary>
    ''' Consumes S one digit at a time: the current carry selects a row, digit d selects the
    ''' character at position d + 1 of that row, and that character becomes the next carry. When S
    ''' is empty, the last character of the row for the final carry is the result. There is no
    ''' declared return type and Collection yields Object, so the carry reaches the Integer
    ''' parameter by implicit conversion.
    ''' </summary>
    Private Function SUB_UBSPrüfzifferBerechnung(Übertrag As Integer, S As String, ByRef PZCol As Collection)
        If S = "" Then
            SUB_UBSPrüfzifferBerechnung = Right(PZCol(Übertrag + 1), 1)
            Exit Function
        End If

        ' Left(S, 1) + 1 relies on implicit numeric conversion of the digit string, so "3" selects
        ' position 4. Recursion depth equals the length of S.
        SUB_UBSPrüfzifferBerechnung = SUB_UBSPrüfzifferBerechnung(Mid(PZCol(Übertrag + 1), Val(Left(S, 1) + 1), 1), Mid(S, 2, Len(S)), PZCol)
    End Function

    ''' <summary>
    ''' Chooses the template and the maximum length: slots 1 and 2 allow 27 characters, slot 3
    ''' allows 86.
    ''' </summary>
    Public Enum DebiVerwendungszweck
        Verwendungszweck1 = 1
        Verwendungszweck2 = 2
        Verwendungszweck3 = 3
    End Enum

    ''' <summary>
    ''' Loads the template for slot VZ and replaces placeholders, first from invoice data and then
    ''' from the customer's user-defined address fields. It optionally adds credit notes and cuts
    ''' the result to the slot length. A VZ outside 1 to 3 leaves the text empty and the length at
    ''' 0.
    ''' </summary>
    Public Function GetVerwendungszweck(VZ As DebiVerwendungszweck, Optional GutschriftenInVZ As DebiVerwendungszweck = DebiVerwendungszweck.Verwendungszweck2) As String
        Dim VerwZweck As String
        Dim VerwZweckLen As Int32

        VerwZweck = ""
        If VZ = DebiVerwendungszweck.Verwendungszweck1 Then
            VerwZweck = Basis.Vorgaben.Vorgabe.GetVorgabewert("txtDebiZweck1", "")
            VerwZweckLen = 27
        ElseIf VZ = DebiVerwendungszweck.Verwendungszweck2 Then
            VerwZweck = Basis.Vorgaben.Vorgabe.GetVorgabewert("txtDebiZweck2", "")
            VerwZweckLen = 27
        ElseIf VZ = DebiVerwendungszweck.Verwendungszweck3 Then
            VerwZweck = Basis.Vorgaben.Vorgabe.GetVorgabewert("txtDebiZweck3", "")
            VerwZweckLen = 86
        End If


        Dim pDataT As DataTable
        ' The join with bookings on the Schluss, Abschlag and Gutschrift accounts can return
        ' several rows per invoice. KdNr is also exposed as KundNummer so templates can use that
        ' name.
        pDataT = DebiConnect.SqlConnector.GetData("SELECT DebiVerw_Rechnungen.*, DebiVerw_Rechnungen.KdNr As KundNummer " _
                                                & "FROM DebiVerw_Rechnungen INNER JOIN DebiVerw_Buchungen " _
                                                & " ON DebiVerw_Rechnungen.RechNr=DebiVerw_Buchungen.RechNr " _
                                                & " WHERE DebiVerw_Rechnungen.RechNr='" & Replace(m_RechNr, "'", "''") & "' " _
                                                & "AND (KontoEvrovan='" & FiBuKonten.D_SCHLUSSRECHNUNG & "' OR KontoEvrovan='" & FiBuKonten.D_ABSCHLAGRECHNUNG & "' OR KontoEvrovan='" & FiBuKonten.D_GUTSCHRIFT & "')")

        Dim Pl As New Datentypen.Platzhalter(pDataT)
        VerwZweck = Pl.PlatzhalterErsetzen(VerwZweck)

        ' Reads m_KdNr, so KdNr must already be set; the shared overload assigns it. The query
        ' takes only rows with AdrGruppe 1.
        pDataT = DebiConnect.SqlConnector.GetData("SELECT * FROM AdressenUserdef " _
                        & "WHERE AdrNummer=" & m_KdNr & " AND AdrGruppe = 1")

        ' With no user-defined row, an empty row is added so Platzhalter still has a row to read
        ' when it replaces the remaining placeholders.
        If pDataT.Rows.Count <= 0 Then
            pDataT.Rows.Add(pDataT.NewRow)
        End If
        Pl.DataTable = pDataT
        VerwZweck = Pl.PlatzhalterErsetzen(VerwZweck)


        ' Credit notes appear only in the slot chosen by GutschriftenInVZ. Their amounts are added
        ' in brackets only when that slot is 3, the long one.
        If VZ = GutschriftenInVZ Then
            Dim InVerwZweck As Boolean
            InVerwZweck = (GutschriftenInVZ = DebiVerwendungszweck.Verwendungszweck3)

            Dim dataT As DataTable
            dataT = DebiConnect.SqlConnector.GetData("SELECT * FROM DebiVerw_VerbuchteGutschriften WHERE RechNr='" & Replace(m_RechNr, "'", "''") & "'")
            If dataT.Rows.Count > 0 Then
                Dim tmpStr As String
                tmpStr = ""
                For Each RowGetSumGutschrift As DataRow In dataT.Rows
                    tmpStr = tmpStr & Datentypen.UtilString.NZ(RowGetSumGutschrift("GsNr")) & IIf(InVerwZweck, "(" & Datentypen.UtilString.NZ(RowGetSumGutschrift("Betrag")) & ")", "") & ", "
                Next
                ' Removes the trailing ", " left by the last entry before the "- GS " prefix is
                ' added.
                tmpStr = Mid(tmpStr, 1, tmpStr.Length - 2)
                tmpStr = "- GS " & tmpStr

                ' The limit is the slot length minus one, leaving room for the joining space. With
                ' length 27, a template of 13 and a list of 11 characters sum to 24, so both are
                ' kept (25 characters). A template of 20 sums to 31, so only the list remains.
                If tmpStr.Length + VerwZweck.Length > VerwZweckLen - 1 Then
                    VerwZweck = tmpStr
                Else
                    VerwZweck = VerwZweck & " " & tmpStr
                End If
            End If
        End If

        ' The final cut also trims a credit list that is longer than the slot on its own.
        GetVerwendungszweck = Datentypen.UtilString.Left(VerwZweck, VerwZweckLen)
    End Function

    ''' <summary>
    ''' KdNr is set explicitly because the instance method reads m_KdNr for the address fields, and
    ''' the constructor fills only RechNr.
    ''' </summary>
    Public Shared Function GetVerwendungszweck(VZ As DebiVerwendungszweck, RechNr As String, KdNr As Integer, Optional GutschriftenInVZ As DebiVerwendungszweck = DebiVerwendungszweck.Verwendungszweck2) As String
        Dim debi As Debitor
        debi = New Debitor(RechNr)
        debi.KdNr = KdNr
        Return debi.GetVerwendungszweck(VZ, GutschriftenInVZ)
    End Function

    ''' <summary>
    ''' Looks up a customer address number from the transaction. For RechnungVon 0 it takes
    ''' B_KundenNummer of the KleinteilKopf row with that Nummer; otherwise it takes AdrBaustelle of
    ''' the project.
    ''' </summary>
    Public Function GetAdresseArbeitsstelle() As Adressen.Allgemein.Adresse
        Dim Adr As Adressen.Allgemein.Adresse

        ' An empty VorgNr, or a lookup without a positive number, returns Nothing, so callers must
        ' check for Nothing before using the address.
        If Datentypen.UtilString.IsStringLeer(m_VorgNr) Then
            Return Nothing
        End If

        Adr = New Adressen.Allgemein.Adresse

        Adr.Gruppe = Adressen.Allgemein.AdrGruppe.Kunde
        If Me.RechnungVon = 0 Then
            Adr.Nummer = Datentypen.UtilInt.NZ(DebiConnect.SqlConnector.DLookUpResultObject("B_KundenNummer", "KleinteilKopf", "Nummer='" & Replace(m_VorgNr, "'", "''") & "'"), 0)
        Else
            Adr.Nummer = Datentypen.UtilInt.NZ(DebiConnect.SqlConnector.DLookUpResultObject("AdrBaustelle", "Projekte", "ProjektNr='" & Replace(m_VorgNr, "'", "''") & "'"), 0)
        End If

        If Adr.Nummer > 0 Then
            Adr.Nachlesen()
        Else
            Return Nothing
        End If

        Return Adr
    End Function

    Public Sub BuchungEintragen(EvrovanKonto As Allgemein.DebitorEvrovanKonto, Betrag As Double, GegenKonto As String, Datum As Date _
                                , Bemerkung As String)
        ' Short form of the overload below: the booking counts in the open-item balance, is marked
        ' as not yet posted to FiBu, and uses default sign handling.
        BuchungEintragen(EvrovanKonto, Betrag, GegenKonto, Datum, Bemerkung, True, False, False)
    End Sub

    ''' <summary>
    ''' Copies invoice, customer and transaction number from this object into a new DebitorBuchung
    ''' and saves it, so KdNr and VorgNr must be loaded first. ÜbergenesVorzeichen is passed to
    ''' Speichern unchanged.
    ''' </summary>
    Public Sub BuchungEintragen(EvrovanKonto As Allgemein.DebitorEvrovanKonto, Betrag As Double, GegenKonto As String, Datum As Date _
                                , Bemerkung As String, OPBerechnung As Boolean, FiBuGebucht As Boolean _
                                , Optional ÜbergenesVorzeichen As Boolean = False)
        Dim Buchung As DebitorBuchung
        Buchung = New DebitorBuchung
        Buchung.RechNr = Me.RechNr
        Buchung.KdNr = Me.KdNr
        Buchung.VorgNr = Me.VorgNr
        Buchung.Bemerkung = Bemerkung

        Buchung.Betrag = Betrag
        Buchung.Datum = Datum
        Buchung.KontoFiBu = GegenKonto
        Buchung.KontoEvrovan = EvrovanKonto
        Buchung.FiBuGebucht = FiBuGebucht
        Buchung.OPBerechnung = OPBerechnung
        Buchung.Speichern(ÜbergenesVorzeichen)
    End Sub

    ''' <summary>
    ''' Allows one security per invoice. If a row already exists, the user sees a message box and
    ''' gets False. Otherwise a row with the current RechNr, VorgNr and KdNr and the given period is
    ''' inserted.
    ''' </summary>
    Public Function SicherheitEintragen(BeginnDatum As Date, EndeDatum As Date) As Boolean
        If SicherheitVerbucht() Then
            MsgBox("Für die Rechnung " & m_RechNr & " ist bereits eine Sicherheit verbucht!", MsgBoxStyle.Exclamation)
            Return False
        End If
        Dim Comm As SqlClient.SqlCommand
        Comm = New SqlClient.SqlCommand
        Comm.Connection = DebiConnect.SqlConnector.GetSqlCon

        Comm.CommandText = "INSERT INTO DebiVerw_Sicherheiten (RechNr, VorgNr, KdNr, BeginnDatum, EndeDatum) " _
                            & " VALUES(@RechNr, @VorgNr, @KdNr, @BeginnDatum, @EndeDatum)"

        Comm.Parameters.AddWithValue("@RechNr", Me.RechNr)
        Comm.Parameters.AddWithValue("@VorgNr", Me.VorgNr)
        Comm.Parameters.AddWithValue("@KdNr", Me.KdNr)

        Comm.Parameters.AddWithValue("@BeginnDatum", BeginnDatum)
        Comm.Parameters.AddWithValue("@EndeDatum", EndeDatum)

        Comm.ExecuteNonQuery()

        Return True
    End Function

    ''' <summary>
    ''' A Nothing result from DLookUp counts as no row; any returned value counts as an existing
    ''' security.
    ''' </summary>
    Public Function SicherheitVerbucht() As Boolean
        Dim RechNr As String
        RechNr = DebiConnect.SqlConnector.DLookUp("RechNr", "DebiVerw_Sicherheiten", "RechNr='" & Replace(m_RechNr, "'", "''") & "'")
        If RechNr Is Nothing Then
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Deletes every security row of this invoice; with none present, the statement affects no
    ''' rows.
    ''' </summary>
    Public Sub SicherheitAusbuchen()
        Dim sqlComm As SqlClient.SqlCommand

        sqlComm = DebiConnect.SqlConnector.CreateSqlCommand
        sqlComm.CommandText = "DELETE DebiVerw_Sicherheiten WHERE RechNr=@RechNr"
        sqlComm.Parameters.AddWithValue("@RechNr", m_RechNr)
        sqlComm.ExecuteNonQuery()

    End Sub

    Public Shared Sub SicherheitAusbuchen(RechNr As String)
        Dim debi As Debitor
        debi = New Debitor(RechNr)
        debi.SicherheitAusbuchen()
    End Sub

    ''' <summary>
    ''' Adds two parts for the customer, both limited to bookings counted in the open-item balance.
    ''' The first is the credit note total, if it lies between 0.01 and 10000000000. The second is
    ''' the sum of per-invoice balances in the same range. Without GROUP BY, the first HAVING yields
    ''' no row when its total is out of range, and isnull turns an empty union into 0. Any positive
    ''' total returns True.
    ''' </summary>
    Public Function HatOffeneGutschrift() As Boolean
        Dim comm As SqlClient.SqlCommand
        comm = DebiConnect.SqlConnector.CreateSqlCommand
        comm.CommandText = " SELECT isnull(SUM(g.SumBetrag), 0) As SumGesamt FROM " _
                                    & " (SELECT SUM(db.Betrag) As SumBetrag" _
                                    & " FROM DebiVerw_Buchungen AS db " _
                                    & " WHERE(db.[KdNr] = @KdNr And db.OPBerechnung = 1) " _
                                    & "	   AND (db.KontoEvrovan='Gutschrift' OR db.KontoEvrovan='Gutschriftverbuchung') " _
                                    & " HAVING(sum(db.[Betrag]) >= 0.01) " _
                                    & "	   AND sum(db.[Betrag]) <= 10000000000 " _
                                    & " UNION ALL" _
                                    & " SELECT SUM(u.UeberzahltBetrag) As SumBetrag" _
                                    & " FROM " _
                                    & " (SELECT db.RechNr, SUM(db.Betrag) As UeberzahltBetrag" _
                                    & " FROM DebiVerw_Buchungen AS db " _
                                    & " WHERE(db.[KdNr] = @KdNr And db.OPBerechnung = 1) " _
                                    & " 	 GROUP BY db.RechNr " _
                                    & " HAVING(sum(db.[Betrag]) >= 0.01) " _
                                    & "	   AND sum(db.[Betrag]) <= 10000000000) As u) As g "

        comm.Parameters.AddWithValue("@KdNr", m_KdNr)
        Dim RetTable As DataTable
        RetTable = DebiConnect.SqlConnector.GetData(comm)
        If Not RetTable Is Nothing AndAlso RetTable.Rows.Count > 0 Then
            If Datentypen.UtilDouble.NZ(RetTable.Rows(0)("SumGesamt")) > 0 Then
                Return True
            End If
        End If

        Return False
    End Function
    ''' <summary>
    ''' Only KdNr is needed because the query filters by customer, not by invoice.
    ''' </summary>
    Public Shared Function HatOffeneGutschrift(KdNr As Integer) As Boolean
        Dim debi As Debitor
        debi = New Debitor
        debi.KdNr = KdNr
        Return debi.HatOffeneGutschrift()
    End Function

    Public Shared Function GetNeueMahngebühr(RechNr As String) As DebitorMahnkosten
        Dim Debi As Debitor
        Debi = New Debitor(RechNr)
        Return Debi.GetNeueMahngebühr()
    End Function

    ''' <summary>
    ''' The fee comes from the settings of the next dunning level, and interest is computed only
    ''' when that level's rate is positive. Grace days are always taken from the settings built with
    ''' the parameterless constructor.
    ''' </summary>
    Public Function GetNeueMahngebühr() As DebitorMahnkosten
        Dim NextMahnstufe As Integer
        NextMahnstufe = GetDebitorNextMahnstufe()

        Dim EinstellungenAktMahnstufe As MahnEinstellungen
        Dim EinstellungenMahnstufe1 As MahnEinstellungen
        EinstellungenAktMahnstufe = New MahnEinstellungen(NextMahnstufe)
        EinstellungenMahnstufe1 = New MahnEinstellungen()

        Dim Mahnkosten As DebitorMahnkosten
        Mahnkosten = New DebitorMahnkosten
        Mahnkosten.Betrag_Gebühren = EinstellungenAktMahnstufe.Gebühren
        If EinstellungenAktMahnstufe.Zinsen <= 0 Then
            Mahnkosten.Betrag_Verzugszins = 0
            Return Mahnkosten
        End If

        '###########################################################################################################
        'VERZUGSZINSEN MIT MAHNSTUFEN
        Dim Tage As Integer

        'Daten aufbereiten
        Me.Nachlesen()
        ' The Nachlesen call above reloads RechDatum, Zahlziel and the amounts, so the dates and
        ' open amount below match the database.
        Dim tmpZahlungen As List(Of DebitorTeilzahlung)
        tmpZahlungen = GetTeilzahlungen()
        Dim FälligDatum As Date
        Dim Karenzdatum1 As Date
        Dim RechOPBetrag As Double
        ' The due date is the invoice date plus the payment term in days, and the grace date adds
        ' M1_Karenztage on top. Interest days are still counted from the due date, not from the
        ' grace date.
        FälligDatum = Me.RechDatum.AddDays(Me.Zahlziel)
        Karenzdatum1 = FälligDatum.AddDays(EinstellungenMahnstufe1.M1_Karenztage)
        RechOPBetrag = Me.GetOPBetrag


        'Zahlungsmodus nach Einzahlung
        If tmpZahlungen.Count <= 0 Then
            'Fälligkeitsdatum erreicht?
            If Date.Today >= Karenzdatum1 Then
                'Tage seit erster Fälligkeit feststellen
                Tage = DateDiff(DateInterval.Day, FälligDatum, Date.Today)
                ' For example, with Zahlziel 30, 10 grace days and today 50 days after the invoice
                ' date, the grace date has passed and Tage is 20. An open amount of 1000 with
                ' Zinsen 0.05 gives 1000 * 0.05 * 20 / 365 = 2.74. Before the grace date no
                ' interest is assigned, and the method ends at the final Return.
                Mahnkosten.Betrag_Verzugszins = GetZinsBetrag(RechOPBetrag, Tage, EinstellungenAktMahnstufe.Zinsen)
                Return Mahnkosten
            End If
        Else
            ' Teilzahlungen vorhanden
            Dim AllTageBetrag As Double
            AllTageBetrag = 0
            Dim tmpFälligDatum As Date
            tmpFälligDatum = FälligDatum
            ' Interest builds up in segments: due date to first payment, between payments, then
            ' last payment to today. A payment with no positive day count adds nothing and leaves
            ' the anchor date where it is. Once any payment exists, the grace date is not checked.
            For Each Teilzahlung As DebitorTeilzahlung In tmpZahlungen
                Tage = DateDiff(DateInterval.Day, tmpFälligDatum, Teilzahlung.Datum)
                If Tage > 0 Then
                    ' AktOPBetrag already includes the bookings up to this payment's date; the
                    ' segment is charged on that value plus the payment's own Betrag.
                    AllTageBetrag = AllTageBetrag + GetZinsBetrag(Teilzahlung.AktOPBetrag + Teilzahlung.Betrag, Tage, EinstellungenAktMahnstufe.Zinsen)
                    tmpFälligDatum = Teilzahlung.Datum
                End If
            Next
            'letzten FälligkeitsDatum bis heute
            Tage = DateDiff(DateInterval.Day, tmpFälligDatum, Date.Today)
            If Tage > 0 Then
                ' The last segment uses the current open amount from GetOPBetrag.
                AllTageBetrag = AllTageBetrag + GetZinsBetrag(RechOPBetrag, Tage, EinstellungenAktMahnstufe.Zinsen)
            End If

            Mahnkosten.Betrag_Verzugszins = AllTageBetrag
            Return Mahnkosten
        End If

        Return Mahnkosten
    End Function


    ''' <summary>
    ''' Simple daily interest on a 365-day year, rounded to cents. Zinssatz is multiplied in as
    ''' given, so 0.05 charges five hundredths of OPBetrag per full year.
    ''' </summary>
    Private Function GetZinsBetrag(OPBetrag As Double, Tage As Integer, Zinssatz As Double) As Double
        Dim ZinsBetrag As Double
        ZinsBetrag = OPBetrag * Zinssatz * Tage / 365
        ZinsBetrag = Math.Round(ZinsBetrag, 2)
        Return ZinsBetrag
    End Function

    ''' <summary>
    ''' Caps the result at 3. MaxErreicht is only ever set to True here and never reset, so a
    ''' caller's variable keeps an earlier True.
    ''' </summary>
    Public Function GetDebitorNextMahnstufe(Optional ByRef MaxErreicht As Boolean = False) As Int32
        Dim AktMahnstufe As Integer
        AktMahnstufe = GetDebitorMahnstufe()
        If AktMahnstufe >= 3 Then
            MaxErreicht = True
            Return 3
        End If
        Return AktMahnstufe + 1
    End Function

    Public Shared Function MahnstufeErhöhen(RechNr As String) As Boolean
        Dim Debi As Debitor
        Debi = New Debitor(RechNr)
        Return Debi.MahnstufeErhöhen()
    End Function

    Public Function MahnstufeErhöhen() As Boolean
        Return DebiConnect.Debitoren_MahnstufeErhöhen(m_RechNr)
    End Function


    ''' <summary>
    ''' Loads payment-receipt bookings counted in open items. Each gets AktOPBetrag, the negated sum
    ''' of all open-item bookings of the invoice dated on or before that payment, so bookings on the
    ''' same date all count. Only Bemerkung goes through NZ; the other columns are assigned straight
    ''' from the row.
    ''' </summary>
    Public Function GetTeilzahlungen() As List(Of DebitorTeilzahlung)
        Dim RetZahlungen As List(Of DebitorTeilzahlung)
        RetZahlungen = New List(Of DebitorTeilzahlung)

        Dim RetTable As DataTable
        RetTable = DebiConnect.SqlConnector.GetData("SELECT *, " _
                        & " (SELECT isnull(SUM(b2.Betrag), 0) * -1 As OPBetrag" _
                        & " FROM DebiVerw_Buchungen As b2 " _
                        & " WHERE b2.RechNr=b.RechNr AND b2.Datum <= b.Datum AND b2.OPBerechnung=1) As AktOPBetrag" _
                        & " FROM DebiVerw_Buchungen As b " _
                        & " WHERE b.OPBerechnung=1 AND KontoEvrovan='Zahlungseingang' AND b.RechNr='" & Replace(m_RechNr, "'", "''") & "'")
        If Not RetTable Is Nothing AndAlso RetTable.Rows.Count > 0 Then
            Dim tmpZahlung As DebitorTeilzahlung
            For Each Row As DataRow In RetTable.Rows
                tmpZahlung = New DebitorTeilzahlung
                tmpZahlung.ID = Row("ID")
                tmpZahlung.RechNr = Row("RechNr")
                tmpZahlung.VorgNr = Row("VorgNr")
                tmpZahlung.KdNr = Row("KdNr")
                tmpZahlung.Betrag = Row("Betrag")
                tmpZahlung.Datum = Row("Datum")
                tmpZahlung.KontoFiBu = Row("KontoFiBu")
                tmpZahlung.KontoEvrovanBezeichnung = Row("KontoEvrovan")
                tmpZahlung.OPBerechnung = Row("OPBerechnung")
                tmpZahlung.Bemerkung = Datentypen.UtilString.NZ(Row("Bemerkung"))
                tmpZahlung.FiBuGebucht = Row("FiBuGebucht")
                tmpZahlung.AktOPBetrag = Row("AktOPBetrag")
                RetZahlungen.Add(tmpZahlung)
            Next
        End If

        Return RetZahlungen
    End Function

    Public Shared Function Suchen() As Debitor
        ' Default search: empty search word, open invoices only.
        Return Suchen("", Allgemein.DebiRechArt.Offen)
    End Function

    'Findet einen Debitor.. zeigt alle offenen Debitoren an und in der ersten Spalte sucht er
    Public Shared Function Suchen(SuchWort As String, RechArt As Allgemein.DebiRechArt) As Debitor
        Dim frm As DebiSuche
        frm = New DebiSuche(SuchWort, RechArt)
        ' The dialog is modal, so AuswahlDebitor is read only after the user closes it.
        frm.ShowDialog()

        Return frm.AuswahlDebitor
    End Function

    ''' <summary>
    ''' Returns a prefilled booking for today that counts in open items; nothing is saved until the
    ''' caller calls Speichern on it.
    ''' </summary>
    Public Function GetNeueBuchung() As DebitorBuchung
        Dim Buchung As DebitorBuchung
        Buchung = New DebitorBuchung
        Buchung.RechNr = m_RechNr
        Buchung.KdNr = m_KdNr
        Buchung.VorgNr = m_VorgNr
        Buchung.Datum = Date.Today
        Buchung.OPBerechnung = True

        Return Buchung
    End Function
    Public Function GetDruckBetrag() As Double
        ' Flips the stored sign and treats null as 0. CheckDruckBetrag stores the negated invoice
        ' amount, so this gives it back with the invoice amount's sign.
        Return Datentypen.UtilDouble.NZ(DebiConnect.SqlConnector.GetOneValue("SELECT isnull(DruckBetrag, 0) * -1 FROM DebiVerw_Rechnungen WHERE RechNr='" & Replace(Datentypen.UtilString.NZ(Me.RechNr), "'", "''") & "'"))
    End Function

    ''' <summary>
    ''' Reloads the invoice, then recomputes DruckBetrag from the negated invoice amount in its
    ''' print currency. For example, GetRechBetrag 200 with factor 1.1 stores -220, and
    ''' GetDruckBetrag then returns 220.
    ''' </summary>
    Public Shared Sub CheckDruckBetrag(RechNr As String)
        Dim debi As Debitor
        debi = New Debitor(RechNr)
        debi.Nachlesen()
        debi.DruckBetragEintragen(debi.GetRechBetrag * -1, debi.Druckwaehrung)
    End Sub

    ''' <summary>
    ''' Test mode refuses with a message. Otherwise an AccessApplication routine opens the work
    ''' order (RechnungVon 0) or the project, keyed by VorgNr, so both fields must be loaded.
    ''' </summary>
    Public Function OpenProjektVorgang() As Boolean
        If Basis.App.IsTest Then
            MsgBox("Geht nur über MDE!")
            Return False
        End If

        If Me.m_RechnungVon = 0 Then
            Basis.App.AccessApplication.Run("ShowRegieauftrag", m_VorgNr)
        Else
            Basis.App.AccessApplication.Run("ShowProjekt", m_VorgNr)
        End If

        Return True
    End Function

    Public Shared Function OpenProjektVorgang(RechNr As String) As Boolean
        Dim Debi As Debitor
        Debi = New Debitor(RechNr)
        Debi.Nachlesen()
        Return Debi.OpenProjektVorgang
    End Function

    ''' <summary>
    ''' Shared, so one address window is reused across all Debitor instances. It is declared without
    ''' a type, so its members are resolved late-bound.
    ''' </summary>
    Private Shared _CurrentAnzeigeAdressForm
    ''' <summary>
    ''' Does nothing for customers without a positive number. In unregistered mode the address opens
    ''' through AccessApplication. Otherwise a missing or hidden window is replaced by a new one,
    ''' and a visible one is switched to this customer, activated and restored from minimized to its
    ''' last window state.
    ''' </summary>
    Public Sub OpenAdresse()
        If Me.KdNr <= 0 Then
            Return
        End If

        If Basis.App.ProgrammModus.ProgrammNetModus = Basis.ProgrammNetModusTyp.Unregistriert Then
            Basis.App.AccessApplication.Run("AdresseAnzeigen", Me.KdNr)
        Else
            If _CurrentAnzeigeAdressForm Is Nothing OrElse _CurrentAnzeigeAdressForm.Visible = False Then
                _CurrentAnzeigeAdressForm = Adressen.Allgemein.AdrConnect.AdresseAnzeigenNeuÖffnen(Me.KdNr, Adressen.Allgemein.AdrGruppe.Kunde)
            Else
                _CurrentAnzeigeAdressForm.ShowAdresse(Me.KdNr, Adressen.Allgemein.AdrGruppe.Kunde)
                _CurrentAnzeigeAdressForm.Activate()
                If _CurrentAnzeigeAdressForm.WindowState = FormWindowState.Minimized Then
                    _CurrentAnzeigeAdressForm.WindowState = _CurrentAnzeigeAdressForm.EvrovanFormLastWindowState
                End If
            End If
        End If

    End Sub

    Public Shared Sub OpenAdresse(RechNr As String)
        Dim Debi As Debitor
        Debi = New Debitor(RechNr)
        Debi.Nachlesen()
        Debi.OpenAdresse()
    End Sub

    ''' <summary>
    ''' Checks the AccessApplication release outside test mode, then asks for confirmation when
    ''' dunning is off or the invoice is not yet due. It then replaces this computer's selection
    ''' rows with one row for this invoice and shows the print dialog. After printing, the user
    ''' decides whether the dunning is booked.
    ''' </summary>
    Public Function MahnungDrucken() As Boolean
        Dim Druckbar As Boolean = False

        If Basis.App.IsTest = False Then
            If Basis.App.AccessApplication.Run("DebiVerwFreigeschaltenMahnung") = False Then
                Return False
            End If
        End If

        'Hinweis da für den Debitor nicht mahnen eingestellt ist
        If Not Me.Mahnen Then
            If Forms.EvrovanMsgBox.Show("Für den Debitor " & Me.RechNr & " ist NICHT mahnen eingestellt." _
                              & vbNewLine & "Wollen Sie für den Debitor trotzdem eine Mahnung drucken?" _
                              , Forms.EvrovanMsgBoxStyle.ButtonYesNo + Forms.EvrovanMsgBoxStyle.PictureInformation, "Mahnung drucken", "Abbrechen", "Mahnung drucken Rückfrage") <> Forms.EvrovanMsgBoxResult.EvrovanYes Then
                Return False
            End If
        Else
            'Hinweis da Debitor noch nicht fällig ist
            If Me.GetFälligkeitsDatum > Date.Today Then
                If Forms.EvrovanMsgBox.Show("Der Debitor " & Me.RechNr & " ist noch NICHT fällig." _
                                  & vbNewLine & "Wollen Sie für den Debitor trotzdem eine Mahnung drucken?" _
                                  , Forms.EvrovanMsgBoxStyle.ButtonYesNo + Forms.EvrovanMsgBoxStyle.PictureInformation, "Mahnung drucken", "Abbrechen", "Mahnung drucken Rückfrage") <> Forms.EvrovanMsgBoxResult.EvrovanYes Then
                    Return False
                End If
            End If
        End If

        Dim Statement As String
        ' Clears only rows for this computer ID, so several workstations can prepare dunning
        ' letters at once without removing each other's selection.
        Statement = "DELETE FROM DebiVerw_MahnungDrucken_Auswahl " _
                    & "WHERE RechnerId='" & DebiConnect.SqlConnector.GetSqlComputerId() & "'"
        DebiConnect.SqlConnector.RunSql(Statement)

        Dim Vorgabe_VerzugsZinsenNeuBerech As Boolean
        Vorgabe_VerzugsZinsenNeuBerech = VorgabeBool.GetVorgabewert("DebiMahn_VerzugszinsenNeuBerech", False)

        Dim Hauswährung As String
        Dim RechBetrag As Double
        Dim DrkWährungFaktor As Double
        Hauswährung = Basis.Waehrung.GetHauswaehrung.WKZ
        RechBetrag = Me.GetRechBetrag

        Dim Adr As Adressen.Allgemein.Adresse
        Adr = New Adressen.Allgemein.Adresse(Me.KdNr, Adressen.Allgemein.AdrGruppe.Kunde)
        Adr.Nachlesen()

        Dim SSQLB As Basis.Datenbank.EvrovanSqlCommandBuilder
        SSQLB = New Basis.Datenbank.EvrovanSqlCommandBuilder
        SSQLB.SetTable("DebiVerw_MahnungDrucken_Auswahl")
        SSQLB.AddParameter("RechnerId", SqlDbType.VarChar, DebiConnect.SqlConnector.GetSqlComputerId)
        SSQLB.AddParameter("KdNr", SqlDbType.Int, CStr(Me.KdNr))
        SSQLB.AddParameter("KdName", SqlDbType.VarChar, Datentypen.UtilString.NZ(Adr.SuchName))
        SSQLB.AddParameter("RechNr", SqlDbType.VarChar, Me.RechNr)
        SSQLB.AddParameter("VorgNr", SqlDbType.VarChar, Datentypen.UtilString.NZ(Me.VorgNr))
        SSQLB.AddParameter("RechDatum", SqlDbType.DateTime, Me.RechDatum.ToShortDateString)
        SSQLB.AddParameter("RechBetrag", SqlDbType.Decimal, Datentypen.UtilString.ReplaceKomma(RechBetrag))
        Dim Mahnkosten As DebitorMahnkosten
        Dim MahngebührGesamt As Double
        ' The shared overload builds and reloads a separate Debitor, so the cost figures reflect
        ' the database rather than this instance.
        Mahnkosten = GetNeueMahngebühr(Me.RechNr)
        Dim Mahnstufe As Integer = Me.GetDebitorMahnstufe
        ' For example, current level 1 stores level 2 with newly computed costs. At level 3
        ' without the recompute setting, the total is the sum of fees already charged, and the
        ' cost parts are derived from it. With the setting on, costs are recomputed but the level
        ' stays 3.
        If Mahnstufe >= 3 AndAlso Not Vorgabe_VerzugsZinsenNeuBerech Then 'Verzug bleibt nach Mahnstufe 3 gleich aber Mahngebühr wird erhöht
            MahngebührGesamt = Me.GetSummeMangebühren
            Mahnkosten.AusMahngebührBerechnen(MahngebührGesamt)
        Else
            MahngebührGesamt = Mahnkosten.GetMahnkosten
            If Mahnstufe < 3 Then
                Mahnstufe = Mahnstufe + 1
            End If
        End If
        SSQLB.AddParameter("Mahngebühren", SqlDbType.Decimal, Datentypen.UtilString.ReplaceKomma(MahngebührGesamt))
        SSQLB.AddParameter("Mahnstufe", SqlDbType.Int, CStr(Mahnstufe))
        SSQLB.AddParameter("Mahnkosten_Gebührbetrag", SqlDbType.Decimal, Datentypen.UtilString.ReplaceKomma(Mahnkosten.Betrag_Gebühren))
        SSQLB.AddParameter("Mahnkosten_Verzugszinsbetrag", SqlDbType.Decimal, Datentypen.UtilString.ReplaceKomma(Mahnkosten.Betrag_Verzugszins))
        SSQLB.AddParameter("MahnDatum", SqlDbType.DateTime, Date.Today.ToShortDateString)
        SSQLB.AddParameter("ZahlungBisher", SqlDbType.Decimal, Me.GetSummeZahlbetrag)
        SSQLB.AddParameter("OPBetrag", SqlDbType.Decimal, Datentypen.UtilString.ReplaceKomma(Me.GetOPBetrag))
        SSQLB.AddParameter("FälligAm", SqlDbType.DateTime, Me.GetFälligkeitsDatum.ToShortDateString)
        SSQLB.AddParameter("Sachbearbeiter", SqlDbType.VarChar, Datentypen.UtilString.NZ(Me.Sachbearbeiter))
        SSQLB.AddParameter("ZahlZiel", SqlDbType.DateTime, Me.RechDatum.AddDays(Me.Zahlziel).ToShortDateString)
        SSQLB.AddParameter("ZahlDatum", SqlDbType.DateTime, Me.GetLastZahlDatum.ToShortDateString)
        SSQLB.AddParameter("ExtBemerkung", SqlDbType.VarChar, Datentypen.UtilString.NZ(Me.ExtBemerkung))
        SSQLB.AddParameter("Abzüge", SqlDbType.Decimal, Datentypen.UtilString.NZ(Me.GetSummeAbzüge, 0))
        SSQLB.AddParameter("Druckwährung", SqlDbType.VarChar, Datentypen.UtilString.NZ(Me.Druckwaehrung, Hauswährung))
        SSQLB.AddParameter("Hauswährung", SqlDbType.VarChar, Hauswährung)

        ' An empty Druckwaehrung falls back to the home currency and therefore to factor 1.
        If Hauswährung = Datentypen.UtilString.NZ(Me.Druckwaehrung, Hauswährung) Then
            DrkWährungFaktor = 1
        Else
            ' bei einem Debitor kann es einen UmrechnungsKurs nur über die Druckbeträge
            ' hat der Debitor eine DruckWährung,dann hat er auch einen Druckbetrag (m_DruckBetrag)
            ' gefunden wird dieser über die Rechnungsnummer, da der Debi KEINE VGNr zugeordnet hat ! 
            ' auch kennt ein Debitor die VgnrDruckBetrag und somit nicht die Menge an Rechnungen,
            ' welche eingefügt werden
            DrkWährungFaktor = Basis.Waehrung.GetUmrechnungskursHausZuDruck(RechBetrag, Me.GetDruckBetrag)
        End If

        SSQLB.AddParameter("DrkWährungFaktor", SqlDbType.Float, DrkWährungFaktor)
        SSQLB.GetInsertCommand().ExecuteNonQuery()
        Dim frmMahnungDrucken As DebiVerwMahnungDrucken
        frmMahnungDrucken = New DebiVerwMahnungDrucken
        Dim Diares As DialogResult
        Diares = frmMahnungDrucken.ShowDialog
        ' Only OK counts, and then Gedruckt decides; cancelling returns False without any booking.
        If Diares = DialogResult.OK Then
            Druckbar = frmMahnungDrucken.Gedruckt
        Else
            Return False
        End If


        If Druckbar Then
            ' Debitoren_MahnungenBuchen receives the fee account and today's date but no invoice
            ' number. True is returned only when the user chooses Erhöhen.
            If Forms.EvrovanMsgBox.Show("Ausgewählte Rechnung Mahnstufe", Forms.EvrovanMsgBoxStyle.ButtonYesNo + Forms.EvrovanMsgBoxStyle.PictureExclamation, _
                                         "Erhöhen", "Nicht erhöhen", "DebiEinzelMahnen", "MahnungBuchen") = Forms.EvrovanMsgBoxResult.EvrovanYes Then
                DebiConnect.Debitoren_MahnungenBuchen(FiBuKonten.GetDebitorFiBuKonto(Allgemein.DebitorEvrovanKonto.Mahngebühr), Date.Today)
                Return True
            Else
                Return False
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Returns the latest payment-receipt date counted in open items. With no payment, the query
    ''' yields null, NZ returns its fallback, and that fallback is swapped for the fixed substitute
    ''' date below, so callers get one agreed value for "no payment".
    ''' </summary>
    Public Function GetLastZahlDatum() As Date
        Dim tmpDate As Date

        tmpDate = Datentypen.UtilDate.NZ(DebiConnect.SqlConnector.GetOneValue("SELECT MAX(Datum) FROM DebiVerw_Buchungen WHERE OPBerechnung=1 " _
                                                                  & " AND KontoEvrovan='Zahlungseingang'" _
                                                                  & " AND RechNr='" & Replace(Datentypen.UtilString.NZ(Me.RechNr), "'", "''") & "'"), #12/31/1899#)

        If tmpDate = #12/31/1899# Then 'Null
            tmpDate = New Date(1900, 1, 1)
        Else
            tmpDate = tmpDate
        End If

        Return tmpDate
    End Function
    ''' <summary>
    ''' Plain stored values that only their own properties read or write. The methods above get
    ''' amounts through GetRechBetrag and fees through GetSummeMangebühren instead.
    ''' </summary>
    Private m_RechBetrag As Double
    Private m_MahngebührOffen As Double
    Public Property [RechBetrag]() As Double
        Get
            Return Me.m_RechBetrag
        End Get
        Set(value As Double)
            Me.m_RechBetrag = value
        End Set
    End Property

    Public Property [MahngebührOffen]() As Double
        Get
            Return Me.m_MahngebührOffen
        End Get
        Set(value As Double)
            Me.m_MahngebührOffen = value
        End Set
    End Property

End Class
