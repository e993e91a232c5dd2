' Represents one incoming supplier invoice, identified by RechNr and LiefNr, which come from
' KreditorBase. It reads and changes that invoice through KrediSqlConnector in
' KrediVerw_Rechnungen, KrediVerw_Buchungen and related tables. Most instance queries go through
' GetDatenZurRechnung or GetWertZurRechnung, which bind @RechNr and @LiefNr from the current
' fields, so both keys must be set before those methods run. Header fields such as BelegNr or
' Skontosatz keep their defaults until Nachlesen loads them. Amounts are summed afresh from the
' booking rows on every call. Shared overloads build a temporary instance from the given keys and
' call the matching instance method.
Imports Microsoft.Office.Interop.Access
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Kreditoren.Allgemein
Imports KrediConnector = Quatero.Kreditoren.KrediConnect
Imports KrediSqlConnector = Quatero.Kreditoren.KrediConnect.SqlConnector
Imports Quatero.FiBu
Imports Quatero.Basis.Vorgaben
Imports System.Data
Imports System.Data.SqlClient

Public Class Kreditor
    Inherits KreditorBase

    ''' <summary>
    ''' Chooses which of three preset payment-reference templates GetVerwendungszweck builds; the
    ''' values 1 to 3 map to the presets txtKrediZweck1 to txtKrediZweck3 and set the length limit.
    ''' </summary>
    Enum KrediVerwendungszweck
        Verwendungszweck1 = 1
        Verwendungszweck2 = 2
        Verwendungszweck3 = 3
    End Enum

    ''' <summary>
    ''' Only set and read through the ID property; Nachlesen does not fill it.
    ''' </summary>
    Private m_ID As Long

    Private m_BelegNr As String
    Private m_ValutaDatum As Date
    Private m_Bankeinzug As Boolean
    Private m_Skontoziel As Integer
    Private m_Zahlziel As Integer
    Private m_Skontosatz As Double
    Private m_Hauswaehrung As String
    Private m_Druckwaehrung As String
    Private m_Sachbearbeiter As String
    Private m_FiBuGebucht As Boolean
    Private m_FiBuKonto As String
    Private m_KST As String
    Private m_UST As Double
    Private m_Kommission As String
    ''' <summary>
    ''' m_RechBetrag and m_OPBetrag hold only what a caller assigns; GetRechBetrag and GetOPBetrag
    ''' compute from the database and never write them.
    ''' </summary>
    Private m_RechBetrag As Double
    Private m_OPBetrag As Double
    ''' <summary>
    ''' Shared by all instances and declared without a type, so its members are late bound;
    ''' OpenAdresse keeps the last address form here and reuses it while it is visible.
    ''' </summary>
    Private Shared _CurrentAnzeigeAdressForm

    Private Function GetDatenZurRechnung(ByVal Sql As String) As DataTable
        Dim SqlCom As SqlClient.SqlCommand = KrediSqlConnector.CreateSqlCommand
        SqlCom.CommandText = Sql
        SqlCom.Parameters.AddWithValue("@RechNr", If(m_RechNr, ""))
        SqlCom.Parameters.AddWithValue("@LiefNr", m_LiefNr)
        Dim Daten As New DataTable
        Dim Adapter As New SqlClient.SqlDataAdapter(SqlCom)
        Adapter.Fill(Daten)
        Return Daten
    End Function

    ''' <summary>
    ''' Same binding as GetDatenZurRechnung, but ExecuteScalar returns only the first column of the
    ''' first row, or Nothing when the query yields no row.
    ''' </summary>
    Private Function GetWertZurRechnung(ByVal Sql As String) As Object
        Dim SqlCom As SqlClient.SqlCommand = KrediSqlConnector.CreateSqlCommand
        SqlCom.CommandText = Sql
        SqlCom.Parameters.AddWithValue("@RechNr", If(m_RechNr, ""))
        SqlCom.Parameters.AddWithValue("@LiefNr", m_LiefNr)
        Return SqlCom.ExecuteScalar()
    End Function

    ''' <summary>
    ''' Loads the header fields from the first matching invoice row; when no row exists the fields
    ''' keep whatever values they had before.
    ''' </summary>
    Public Sub Nachlesen()
        Dim Daten As DataTable = GetDatenZurRechnung("SELECT * FROM KrediVerw_Rechnungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr")
        If Daten.Rows.Count > 0 Then
            ' Only the text columns go through NZ; the date, flag and number columns are assigned
            ' directly, so they must not be NULL in the database.
            m_RechDatum = Daten.Rows(0)("RechDatum")
            m_ValutaDatum = Daten.Rows(0)("ValutaDatum")
            m_BelegNr = UtilString.NZ(Daten.Rows(0)("BelegNr"))
            m_Bankeinzug = Daten.Rows(0)("Bankeinzug")
            m_Skontoziel = Daten.Rows(0)("Skontoziel")
            m_Zahlziel = Daten.Rows(0)("Zahlziel")
            m_Skontosatz = Daten.Rows(0)("Skontosatz")
            m_Hauswaehrung = Daten.Rows(0)("Hauswährung")
            m_Druckwaehrung = Daten.Rows(0)("Druckwährung")
            m_Sachbearbeiter = UtilString.NZ(Daten.Rows(0)("Sachbearbeiter"))
            m_FiBuGebucht = Daten.Rows(0)("FiBuGebucht")
            m_FiBuKonto = UtilString.NZ(Daten.Rows(0)("Konto"))
            m_KST = UtilString.NZ(Daten.Rows(0)("Kostenstelle"))
            m_UST = Daten.Rows(0)("UST")
            m_Kommission = UtilString.NZ(Daten.Rows(0)("Kommission"))
        End If
    End Sub

    ''' <summary>
    ''' Leaves both keys unset; the shared helpers use it when they need only BelegNr or LiefNr.
    ''' </summary>
    Sub New()

    End Sub

    Sub New(ByVal RechNr As String, ByVal LiefNr As Integer)
        m_RechNr = RechNr
        m_LiefNr = LiefNr
    End Sub

    ''' <summary>
    ''' Looks for the document number across all invoices of all suppliers, not only this one; an
    ''' empty BelegNr counts as not present without querying, and ExecuteScalar gives Nothing when
    ''' no row matches.
    ''' </summary>
    Public Function ExistsBelegNrInDb() As Boolean
        Dim Wert
        If BelegNr = "" Then
            Return False
        End If
        Dim SqlCom As SqlClient.SqlCommand = KrediSqlConnector.CreateSqlCommand
        SqlCom.CommandText = "SELECT ID FROM KrediVerw_Rechnungen WHERE BelegNr=@BelegNr"
        SqlCom.Parameters.AddWithValue("@BelegNr", BelegNr)
        Wert = SqlCom.ExecuteScalar()
        If Wert Is Nothing Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Wraps the instance check for callers that have only a document number.
    ''' </summary>
    Public Shared Function ExistsBelegNrInDb(ByVal BelegNr As String) As Boolean
        Dim RechBeleg As New Kreditor
        RechBeleg.BelegNr = BelegNr
        Return RechBeleg.ExistsBelegNrInDb()
    End Function

    Public Sub BuchungenAnpassen(ByVal NeueRechNr As String, ByVal NeueLiefNr As Integer)
        Dim SqlCom As New SqlClient.SqlCommand
        SqlCom.Connection = KrediSqlConnector.GetSqlCon
        SqlCom.CommandText = "UPDATE KrediVerw_Buchungen SET RechNr=@NeueRechNr, LiefNr=@NeueLiefNr WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
        SqlCom.Parameters.AddWithValue("@NeueRechNr", NeueRechNr)
        SqlCom.Parameters.AddWithValue("@NeueLiefNr", NeueLiefNr)
        SqlCom.Parameters.AddWithValue("@RechNr", RechNr)
        SqlCom.Parameters.AddWithValue("@LiefNr", LiefNr)
        SqlCom.ExecuteNonQuery()
        ' The second statement reuses the same four parameters; in the split table the supplier
        ' column is named LiefNummer.
        SqlCom.CommandText = "UPDATE Auftrag_Kreditoren_SplittNachkalk SET RechNr=@NeueRechNr, LiefNummer=@NeueLiefNr WHERE RechNr=@RechNr AND LiefNummer=@LiefNr"
        SqlCom.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Removes the invoice header and its bookings, positions and booked credit notes; a Nothing
    ''' RechNr makes it return without touching the database.
    ''' </summary>
    Sub Löschen()
        Dim SqlCom As New SqlClient.SqlCommand
        If m_RechNr Is Nothing Then
            Exit Sub
        End If
        ' Nachlesen loads RechDatum for the log text, and the log is written before any DELETE so
        ' GetRechBetrag can still sum the booking rows.
        Nachlesen()
        ProgLog.Anlegen(ProgLog.EvrovanModul.Kreditorenverwaltung, "Kreditor " & m_RechNr & " gelöscht: " & " LiefNr=" & UtilString.NZ(LiefNr) & ", Rechdatum=" & UtilString.NZ(RechDatum) & ", Rechbetrag=" & UtilString.NZ(GetRechBetrag()), ProgLog.Wichtigkeit.unkritisch)
        SqlCom.Connection = KrediSqlConnector.GetSqlCon
        ' These parameters are added once and shared by all four DELETE statements.
        SqlCom.Parameters.AddWithValue("@RechNr", m_RechNr)
        SqlCom.Parameters.AddWithValue("@LiefNr", m_LiefNr)
        SqlCom.CommandText = "DELETE FROM KrediVerw_Rechnungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
        SqlCom.ExecuteNonQuery()
        SqlCom.CommandText = "DELETE FROM KrediVerw_Buchungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
        SqlCom.ExecuteNonQuery()
        SqlCom.CommandText = "DELETE FROM KrediVerw_Positionen WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
        SqlCom.ExecuteNonQuery()
        SqlCom.CommandText = "DELETE FROM KrediVerw_VerbuchteGutschriften WHERE RechNr=@RechNr AND LiefNr=@LiefNr"
        SqlCom.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Deletes by keys alone, without needing a loaded instance.
    ''' </summary>
    Public Shared Sub Löschen(ByVal RechNr As String, ByVal LiefNr As Integer)
        Dim EingRechnung As New Kreditor(RechNr, LiefNr)
        EingRechnung.Löschen()
    End Sub


    ''' <summary>
    ''' Copies the invoice under a new number with a two-digit suffix; a Nothing RechNr returns
    ''' Nothing.
    ''' </summary>
    Public Function Kopieren() As Kreditor
        If RechNr Is Nothing Then
            Return Nothing
        End If
        Dim KopieRechNr As String = ""
        Dim Ergebnis As String = ""
        Dim Prüfzeichen() As String
        ' Example: "4711_03" splits into "4711" and "03"; the loop tries "4711_04", then "4711_05"
        ' and so on, until ExistsInDb reports a free number.
        Prüfzeichen = RechNr.Split("_")
        Dim Nr As Integer
        If Prüfzeichen.Count > 1 Then
            Nr = UtilInt.NZ(Prüfzeichen(1))
            Dim Prüfen As Boolean = True
            Do While Prüfen = True
                Nr = Nr + 1
                KopieRechNr = Prüfzeichen(0) & "_" & Format(Nr, "D2")
                If Not ExistsInDb(KopieRechNr, LiefNr) Then
                    Prüfen = False
                End If
            Loop
        Else
            ' A number without an underscore gets "_01", for example "4711" becomes "4711_01", and
            ' that number is used as it is.
            Nr = 1
            KopieRechNr = Me.RechNr & "_" & Format(Nr, "D2")
        End If

        ' The text from the Access macro KreditorenBelegNummer goes to the copy routine; in test
        ' mode no macro runs and an empty string is passed.
        If Not App.IsTest Then
            Ergebnis = App.AccessApplication.Run("KreditorenBelegNummer").ToString()
        End If

        ' The returned object carries only the new keys; call Nachlesen on it to get the header
        ' fields.
        If KrediConnector.Kreditoren_KreditorKopieren(Me.RechNr, Me.LiefNr, KopieRechNr, Ergebnis) = True Then
            Return New Kreditor(KopieRechNr, Me.LiefNr)
        Else
            Return Nothing
        End If
      
    End Function

    ''' <summary>
    ''' Builds a payment reference from a preset template. Placeholders are replaced first from the
    ''' invoice joined with its invoice and credit bookings, then from the supplier's
    ''' AdressenUserdef record in group 1. Booked credit notes can then be appended, and the text is
    ''' cut to 27 characters for templates 1 and 2 or 86 for template 3.
    ''' </summary>
    Function GetVerwendungszweck(ByVal VZ As KrediVerwendungszweck, Optional ByVal GutschriftenInVZ As KrediVerwendungszweck = KrediVerwendungszweck.Verwendungszweck2) As String
        Dim VZt As String = ""
        Dim Zeichen As Integer
        If VZ = KrediVerwendungszweck.Verwendungszweck1 Then
            VZt = Vorgabe.GetVorgabewert("txtKrediZweck1", "")
            Zeichen = 27
        ElseIf VZ = KrediVerwendungszweck.Verwendungszweck2 Then
            VZt = Vorgabe.GetVorgabewert("txtKrediZweck2", "")
            Zeichen = 27
        ElseIf VZ = KrediVerwendungszweck.Verwendungszweck3 Then
            VZt = Vorgabe.GetVorgabewert("txtKrediZweck3", "")
            Zeichen = 86
        End If

        ' The join yields one row per invoice or credit booking of this invoice, and it exposes
        ' LiefNr again as LiefNummer for the placeholders.
        Dim RechDaten As DataTable = GetDatenZurRechnung("SELECT KrediVerw_Rechnungen.*, KrediVerw_Rechnungen.LiefNr As LiefNummer FROM KrediVerw_Rechnungen INNER JOIN KrediVerw_Buchungen " & _
                                                                " ON KrediVerw_Rechnungen.LiefNr=KrediVerw_Buchungen.LiefNr AND " & _
                                                                " KrediVerw_Rechnungen.RechNr=KrediVerw_Buchungen.RechNr " & _
                                                                " WHERE KrediVerw_Rechnungen.LiefNr=@LiefNr AND KrediVerw_Rechnungen.RechNr=@RechNr " & _
                                                                "AND (KontoEvrovan='" & FiBuKonten.K_EINGANGSRECHUNG & "' OR KontoEvrovan='" & FiBuKonten.K_GUTSCHRIFT & "')")

        Dim PLA As New Platzhalter(RechDaten)
        VZt = PLA.PlatzhalterErsetzen(VZt)


        'Adressdaten ersetzen

        Dim Adressdaten As DataTable = KrediSqlConnector.GetData("SELECT * FROM AdressenUserdef WHERE AdrNummer=" & m_LiefNr & " AND AdrGruppe = 1")
        ' A supplier without an address record gets a blank row, so the second replacement pass
        ' still has a row with this table's columns.
        If Adressdaten.Rows.Count < 1 Then
            Adressdaten.Rows.Add(Adressdaten.NewRow)
        End If
        PLA.DataTable = Adressdaten
        VZt = PLA.PlatzhalterErsetzen(VZt)

        'Gutschriften in diesem Verwendungszweck anzeigen?
        If VZ = GutschriftenInVZ Then
            ' Credit amounts appear in brackets only when the list goes into template 3, the one
            ' with room for 86 characters.
            Dim Input As Boolean = (GutschriftenInVZ = KrediVerwendungszweck.Verwendungszweck3)

            Dim Gutschriften As DataTable = GetDatenZurRechnung("SELECT * FROM KrediVerw_VerbuchteGutschriften WHERE RechNr=@RechNr AND LiefNr=@LiefNr")
            If Gutschriften.Rows.Count > 0 Then
                Dim Ergebnis As String = ""
                For Each VerbuchteGS As DataRow In Gutschriften.Rows
                    Dim GSNr As String = UtilString.NZ(VerbuchteGS("GsNr"))
                    Ergebnis = Ergebnis & GSNr & IIf(Input, "(" & UtilString.NZ(VerbuchteGS("Betrag")) & ")", "") & ", "
                Next
                ' Cuts the trailing ", "; for credit notes G1 and G2 without amounts, "G1, G2, "
                ' becomes "G1, G2" and then "- GS G1, G2".
                Ergebnis = Mid(Ergebnis, 1, Ergebnis.Length - 2)
                Ergebnis = "- GS " & Ergebnis

                ' The minus one leaves room for the joining space; with Zeichen 27, a 20-character
                ' template and a 10-character list give 30 > 26, so only the list is kept.
                If Ergebnis.Length + VZt.Length > Zeichen - 1 Then
                    VZt = Ergebnis
                Else
                    VZt = VZt & " " & Ergebnis
                End If
            End If
        End If
     
        ' Cuts the result to the limit for the chosen template, which also shortens a credit-note
        ' list that is too long on its own.
        Return UtilString.Left(VZt, Zeichen)
    End Function

    ''' <summary>
    ''' Builds the reference for an invoice given only by its keys, without loading header fields.
    ''' </summary>
    Public Shared Function GetVerwendungszweck(ByVal VZ As KrediVerwendungszweck, ByVal RechNr As String, ByVal LiefNr As Integer, Optional ByVal GutschriftenInVZ As KrediVerwendungszweck = KrediVerwendungszweck.Verwendungszweck2) As String
        Dim VZt As String = ""

        Dim EingRech As New Kreditor(RechNr, LiefNr)
        VZt = EingRech.GetVerwendungszweck(VZ, GutschriftenInVZ)

      
        Return VZt
    End Function

    ''' <summary>
    ''' Open amount without discount suggestions: it sums the OP-relevant bookings and flips the
    ''' sign, leaving out rows tagged SkontoVorschlag. A NULL Tag counts as no suggestion, and
    ''' ISNULL gives 0 when nothing matches.
    ''' </summary>
    Function GetOPBetragOhneSkontoV() As Double
        Dim Summe As DataTable = GetDatenZurRechnung("SELECT ISNULL(SUM(Betrag), 0) * -1 As OPBetrag FROM KrediVerw_Buchungen " & _
                                                           "WHERE OPBerechnung=1 AND isnull(Tag,'')<>'SkontoVorschlag' AND RechNr=@RechNr " _
                                                           & "AND LiefNr=@LiefNr")
        If Not Summe Is Nothing AndAlso Summe.Rows.Count > 0 Then
            Return UtilDouble.NZ(Summe.Rows(0)("OPBetrag"))
        Else
            Return 0
        End If
    End Function

    Overloads Function GetOPBetrag() As Double
        ' As GetOPBetragOhneSkontoV, with the discount suggestion counted in.
        Return UtilDouble.NZ(GetWertZurRechnung("SELECT ISNULL(SUM(Betrag), 0) * -1 FROM KrediVerw_Buchungen WHERE OPBerechnung=1 AND RechNr=@RechNr AND LiefNr=@LiefNr"))
    End Function

    ''' <summary>
    ''' Invoice amount as the negated sum of invoice and credit bookings, whatever their
    ''' OPBerechnung flag; example: bookings of -1190 and +190 sum to -1000 and give 1000.
    ''' </summary>
    Function GetRechBetrag() As Double
        Dim RechBetrag As Double
        Dim Summe As DataTable = GetDatenZurRechnung("SELECT SUM(Betrag) As RechBetrag FROM KrediVerw_Buchungen " & _
                                                           "WHERE (KontoEvrovan='Eingangsrechnung' OR KontoEvrovan='Gutschrift') AND RechNr=@RechNr " _
                                                           & "AND LiefNr=@LiefNr")
        If Not Summe Is Nothing AndAlso Summe.Rows.Count > 0 Then
            RechBetrag = UtilDouble.NZ(Summe.Rows(0)("RechBetrag")) * -1
        Else
            Exit Function
        End If
        Return RechBetrag
    End Function

    ''' <summary>
    ''' Sums OP-relevant payments and booked credit notes with their stored sign, unlike the negated
    ''' sums in GetOPBetrag and GetRechBetrag.
    ''' </summary>
    Function GetSummeZahlbetragGutschriftVerbucht() As Double
        Dim Ergb As Double = UtilDouble.NZ(GetWertZurRechnung("SELECT isnull(SUM(Betrag), 0) As ZahlungGesamt FROM KrediVerw_Buchungen WHERE OPBerechnung=1 " _
                                                            & " AND (KontoEvrovan='Zahlungsausgang' OR KontoEvrovan='VerbuchteGutschrift') AND RechNr=@RechNr AND LiefNr=@LiefNr"))
        Return Ergb
    End Function

    Function GetBuchungsSumme(ByVal EvrovanKonto As KreditorEvrovanKonto) As Double
        Dim BuchungEvrovanKontoText As String
        ' The enum member name is compared with KontoEvrovan, so enum names must match the stored
        ' account texts exactly.
        BuchungEvrovanKontoText = System.Enum.GetName(GetType(Quatero.Kreditoren.Allgemein.KreditorEvrovanKonto), EvrovanKonto)

        ' Sums every booking of that account for this invoice, with the stored sign and without
        ' filtering on OPBerechnung; no match gives 0 through ISNULL.
        Dim Summe As DataTable = GetDatenZurRechnung("SELECT ISNULL(SUM(Betrag), 0) As BetragSumme FROM KrediVerw_Buchungen " & _
                                                           "WHERE KontoEvrovan='" & BuchungEvrovanKontoText & "' AND RechNr=@RechNr " & _
                                                           "AND LiefNr=@LiefNr")
        If Not Summe Is Nothing AndAlso Summe.Rows.Count > 0 Then
            Return UtilDouble.NZ(Summe.Rows(0)("BetragSumme"))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Counts as a credit note as soon as one booking on the credit account exists for these keys.
    ''' </summary>
    Function IsGutschrift() As Boolean
        Dim GS As String = UtilString.NZ(GetWertZurRechnung("SELECT RechNr FROM KrediVerw_Buchungen WHERE KontoEvrovan='" & FiBuKonten.K_GUTSCHRIFT & "' AND RechNr=@RechNr AND LiefNr=@LiefNr"))
        If UtilString.IsStringLeer(GS) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' An invoice is split when it has more than one booking on the incoming-invoice account;
    ''' COUNT(*) always returns exactly one row, so Rows(0) exists.
    ''' </summary>
    Function IsSplittRechnung() As Boolean
        Dim Daten As DataTable
        Daten = GetDatenZurRechnung("SELECT isnull(COUNT(*), 0) As Anzahl FROM KrediVerw_Buchungen WHERE RechNr=@RechNr AND LiefNr=@LiefNr AND (KontoEvrovan='" & FiBuKonten.K_EINGANGSRECHUNG & "')")
        If UtilInt.NZ(Daten.Rows(0)("Anzahl")) > 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks the split state of an invoice given only by its keys.
    ''' </summary>
    Public Shared Function IsSplittRechnung(ByVal RechNr As String, ByVal LiefNr As Integer) As Boolean
        Dim EingRech As New Kreditor(RechNr, LiefNr)
        Return EingRech.IsSplittRechnung()
    End Function

    Public Shared Function Suchen() As Kreditor
        Return Suchen("", Allgemein.KrediRechArt.Alle)
    End Function

    ''' <summary>
    ''' Shows the search dialog modally and returns whatever it left in AuswahlKreditor after it
    ''' closes.
    ''' </summary>
    Public Shared Function Suchen(ByVal SuchWort As String, ByVal RechArt As KrediRechArt) As Kreditor
        Dim Suche As New KrediSuche(SuchWort, RechArt)
        Suche.ShowDialog()
        Return Suche.AuswahlKreditor
    End Function

    ''' <summary>
    ''' Returns an unsaved booking already tied to this invoice, dated today and counted in the open
    ''' amount; the caller fills the rest and saves it.
    ''' </summary>
    Public Function GetNeueBuchung() As KreditorBuchung
        Dim Buchung As New KreditorBuchung
        Buchung.RechNr = m_RechNr
        Buchung.LiefNr = m_LiefNr
        Buchung.Datum = Date.Today
        Buchung.OPBerechnung = True

        Return Buchung

    End Function

    ''' <summary>
    ''' Counts cost-split rows for this invoice; an empty RechNr or a LiefNr of zero or less returns
    ''' 0 without querying.
    ''' </summary>
    Function GetAnzahlKostenBuchungen() As Integer
        If UtilString.IsStringLeer(m_RechNr) OrElse m_LiefNr <= 0 Then
            Return 0
        End If
        Dim SQLCom As SqlClient.SqlCommand = KrediSqlConnector.CreateSqlCommand
        SQLCom.CommandText = "SELECT COUNT(*) FROM Auftrag_Kreditoren_SplittNachkalk " & _
                                " WHERE RechNr=@RechNr AND LiefNummer=@LiefNr"
        SQLCom.Parameters.AddWithValue("@RechNr", m_RechNr)
        SQLCom.Parameters.AddWithValue("@LiefNr", m_LiefNr)
        Return UtilInt.NZ(SQLCom.ExecuteScalar())
    End Function

    ''' <summary>
    ''' Short form: the booking counts in the open amount, is not marked as booked in FiBu, and
    ''' passes False for ÜbergenesVorzeichen.
    ''' </summary>
    Sub BuchungEintragen(ByVal EvrovanKonto As KreditorEvrovanKonto, ByVal Betrag As Double, ByVal GegenKonto As String, ByVal Datum As Date, ByVal Bemerkung As String)

        BuchungEintragen(EvrovanKonto, Betrag, GegenKonto, Datum, Bemerkung, True, False, False)

    End Sub

    ''' <summary>
    ''' Writes the booking at once through KreditorBuchung.Speichern, passing ÜbergenesVorzeichen
    ''' through unchanged; the booking is keyed to the current RechNr and LiefNr.
    ''' </summary>
    Sub BuchungEintragen(ByVal EvrovanKonto As KreditorEvrovanKonto, ByVal Betrag As Double, ByVal GegenKonto As String, ByVal Datum As Date, ByVal Bemerkung As String, ByVal OPBerechnung As Boolean, ByVal FiBuGebucht As Boolean, Optional ByVal ÜbergenesVorzeichen As Boolean = False)

        Dim Buchung As New KreditorBuchung
        Buchung.RechNr = Me.RechNr
        Buchung.LiefNr = Me.LiefNr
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
    ''' Shows the supplier's address record in group 1 and does nothing for a LiefNr of zero or
    ''' less. In Access mode it runs the Access macro AdresseAnzeigen. Otherwise it opens a new form
    ''' or reuses the shared visible one, loading the address into it, bringing it forward and
    ''' restoring it from minimized.
    ''' </summary>
    Sub OpenAdresse()
        If LiefNr > 0 Then
            If App.ProgrammModus.ProgrammNetModus = Basis.ProgrammNetModusTyp.Access Then
                App.AccessApplication.Run("AdresseAnzeigen", LiefNr)
            Else
                If _CurrentAnzeigeAdressForm Is Nothing OrElse _CurrentAnzeigeAdressForm.Visible = False Then
                    _CurrentAnzeigeAdressForm = Adressen.Allgemein.AdrConnect.AdresseAnzeigenNeuÖffnen(LiefNr, 1)
                Else
                    ' When the open form will not switch to this address, the method stops and
                    ' leaves the form as it is.
                    If Not _CurrentAnzeigeAdressForm.ShowAdresse(LiefNr, 1) Then
                        Exit Sub
                    End If
                    _CurrentAnzeigeAdressForm.Activate()
                    If _CurrentAnzeigeAdressForm.WindowState = FormWindowState.Minimized Then
                        ' Restores the state the form had before it was minimized, rather than
                        ' always Normal.
                        _CurrentAnzeigeAdressForm.WindowState = _CurrentAnzeigeAdressForm.EvrovanFormLastWindowState
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens an address by supplier number alone; only LiefNr is set on the temporary instance.
    ''' </summary>
    Shared Sub OpenAdresse(ByVal LiefNr As Integer)
        Dim Kredi As New Kreditor
        Kredi.LiefNr = LiefNr
        Kredi.OpenAdresse()
    End Sub

    Property ID() As Long
        Get
            Return m_ID
        End Get
        Set(ByVal Value As Long)
            m_ID = Value
        End Set
    End Property

    Property BelegNr() As String
        Get
            Return m_BelegNr
        End Get
        Set(ByVal Value As String)
            m_BelegNr = Value
        End Set
    End Property

    Property ValutaDatum() As Date
        Get
            Return m_ValutaDatum
        End Get
        Set(ByVal Value As Date)
            m_ValutaDatum = Value
        End Set
    End Property

    Property Bankeinzug() As Boolean
        Get
            Return m_Bankeinzug
        End Get
        Set(ByVal Value As Boolean)
            m_Bankeinzug = Value
        End Set
    End Property

    Property Skontoziel() As Integer
        Get
            Return m_Skontoziel
        End Get
        Set(ByVal Value As Integer)
            m_Skontoziel = Value
        End Set
    End Property

    Property Zahlziel() As Integer
        Get
            Return m_Zahlziel
        End Get
        Set(ByVal Value As Integer)
            m_Zahlziel = Value
        End Set
    End Property

    Property Skontosatz() As Double
        Get
            Return m_Skontosatz
        End Get
        Set(ByVal Value As Double)
            m_Skontosatz = Value
        End Set
    End Property

    Property Hauswaehrung() As String
        Get
            Return m_Hauswaehrung
        End Get
        Set(ByVal Value As String)
            m_Hauswaehrung = Value
        End Set
    End Property

    Property Druckwaehrung() As String
        Get
            Return m_Druckwaehrung
        End Get
        Set(ByVal Value As String)
            m_Druckwaehrung = Value
        End Set
    End Property

    Property Sachbearbeiter() As String
        Get
            Return m_Sachbearbeiter
        End Get
        Set(ByVal Value As String)
            m_Sachbearbeiter = Value
        End Set
    End Property

    Property FiBuGebucht() As Boolean
        Get
            Return m_FiBuGebucht
        End Get
        Set(ByVal Value As Boolean)
            m_FiBuGebucht = Value
        End Set
    End Property

    Property FiBuKonto() As String
        Get
            Return m_FiBuKonto
        End Get
        Set(ByVal Value As String)
            m_FiBuKonto = Value
        End Set
    End Property

    Property KST() As String
        Get
            Return m_KST
        End Get
        Set(ByVal Value As String)
            m_KST = Value
        End Set
    End Property

    Property UST() As Double
        Get
            Return m_UST
        End Get
        Set(ByVal Value As Double)
            m_UST = Value
        End Set
    End Property

    Property Kommission() As String
        Get
            Return m_Kommission
        End Get
        Set(ByVal Value As String)
            m_Kommission = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored value only; use GetOPBetrag or GetOPBetragOhneSkontoV for the live open amount from
    ''' the bookings.
    ''' </summary>
    Property OPBetrag() As Double
        Get
            Return m_OPBetrag
        End Get
        Set(ByVal Value As Double)
            m_OPBetrag = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored value only; GetRechBetrag computes the invoice amount from the bookings and leaves
    ''' this field untouched.
    ''' </summary>
    Property RechBetrag() As Double
        Get
            Return m_RechBetrag
        End Get
        Set(ByVal Value As Double)
            m_RechBetrag = Value
        End Set
    End Property

End Class
