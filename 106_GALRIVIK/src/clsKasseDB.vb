' Stores cash-register receipts (KassenBelege) and their line items (KassePositionen) in the
' SQLite database reached through Connection, and reads them back into objects. Saving goes head
' first, then each position. insertBelegDaten and insertPositionsDaten bind every field as a named
' parameter on a newly created command. Loading selects one receipt by BelegNr and KassenNr,
' copies each column onto a new clsKassenBeleg marked isFromDB, and attaches the positions that
' getListPositionen finds for the same key pair. The parameterless constructor makes sure the
' database folder exists, then builds GlobaleVariablen around this instance.
Partial Public Class clsKasseDB
    Inherits clsBaseDB

    ''' <summary>
    ''' Every command and query in this class runs on this one connection, so all of them share its
    ''' open state.
    ''' </summary>
    Public ReadOnly Property Connection
        Get
            Return CONNECTION_KASSE
        End Get
    End Property


    ''' <summary>
    ''' The head row is written before the positions, so the KassenBelege row for a receipt exists
    ''' before any of its KassePositionen rows are inserted.
    ''' </summary>
    Public Sub SaveKassenBeleg(ByRef objBeleg As GALRIVIK.clsKassenBeleg)
        SaveKasseKopf(objBeleg)
        SaveKassePositionen(objBeleg.Positionen)

    End Sub
    ''' <summary>
    ''' Returns True only when ExecuteNonQuery reports exactly one inserted row.
    ''' </summary>
    Private Function SaveKasseKopf(ByRef objBeleg As GALRIVIK.clsKassenBeleg) As Boolean
        With objBeleg
            Dim SQL As String = ""
            Dim SQLValues As String = ""

            ' The 32 placeholders must keep the names that insertBelegDaten adds, because SQLite
            ' binds parameters by name and not by position; renaming one on only one side leaves a
            ' placeholder unbound.
            SQL = "INSERT INTO KassenBelege (KassenNr, BelegNr, KassiererNummer, Bemerkung, " & _
                        "RechnungNr, AdrGruppe, AdrNummer, Kundensuchname, Zahlungszeit, Datum, " & _
                        "Geparkt, Storniert, Storno, Nachlass_Proz, Nachlass_EUR, " & _
                        "StornoBermerkung, Initialien, LetzterAbgleich, Gebucht, BuchungsDatum, " & _
                        "ZahlungsBetrag, ÜbergabeBetrag, RückgabeBetrag, Skonto, Zahlungsart, " & _
                        "GiroKontoNr, BLZ, BelegArt, Konto_Inhaber, Gesellschaft, " & _
                        "IBAN, BIC) VALUES (@KassenNr, @BelegNr, @KassiererNummer, @Bemerkung, " & _
                        "@RechnungNr, @AdrGruppe, @AdrNummer, @Kundensuchname, @Zahlungszeit, @Datum, " & _
                        "@Geparkt, @Storniert, @Storno, @Nachlass_Proz, @Nachlass_EUR, " & _
                        "@StornoBemerkung, @Initialien, @LetzterAbgleich, @Gebucht, @BuchungsDatum, " & _
                        "@ZahlungsBetrag, @ÜbergabeBetrag, @RückgabeBetrag, @Skonto, @Zahlungsart, " & _
                        "@GiroKontoNr, @BLZ, @BelegArt, @Konto_Inhaber, @Gesellschaft, " & _
                        "@IBAN, @BIC)"
            ' A fresh command per call matters because insertBelegDaten appends parameters, and a
            ' reused command would already hold them.
            Dim cmd As New SQLite.SQLiteCommand(SQL, Connection)
            insertBelegDaten(cmd, objBeleg)

            ' A single-row INSERT affects one row on success, so this comparison turns the count
            ' into the Boolean result.
            Return cmd.ExecuteNonQuery() = 1
        End With
    End Function
    ''' <summary>
    ''' Binds the same 32 parameters as the insert through insertBelegDaten, picks the row by
    ''' KassenNr and BelegNr, and reports True only when exactly one row changes.
    ''' </summary>
    Private Function UpdateKassenBeleg(objBeleg As clsKassenBeleg) As Boolean
        Dim SQL As String = ""
        SQL = "UPDATE KassenBelege SET KassenNr=@KassenNr, BelegNr=@BelegNr, " & _
                        "KassiererNummer=@KassiererNummer, Bemerkung=@Bemerkung, RechnungNr=@RechnungNr, AdrGruppe=@AdrGruppe, " & _
                        "AdrNummer=@AdrNummer, Kundensuchname=@Kundensuchname, Zahlungszeit=@ZahlungszeitDatum=@Datum, " & _
                        "Geparkt=@Geparkt, Storniert=@Storniert, Storno=@Storno, " & _
                        "Nachlass_Proz=@Nachlass_ProzNachlass_EUR=@Nachlass_EUR, " & _
                        "StornoBermerkung=@StornoBermerkung, Initialien=@Initialien, LetzterAbgleich=@LetzterAbgleich, " & _
                        "Gebucht=@GebuchtBuchungsDatum=@BuchungsDatum, " & _
                        "ZahlungsBetrag=@ZahlungsBetrag, ÜbergabeBetrag=@ÜbergabeBetrag, RückgabeBetrag=@RückgabeBetrag, " & _
                        "Skonto=@SkontoZahlungsart=@Zahlungsart, Zahlungsart=@Zahlungsart, " & _
                        "GiroKontoNr=@GiroKontoNr, BLZ=@BLZ, BelegArt=@BelegArtKonto_Inhaber=@Konto_Inhaber, " & _
                        "Gesellschaft=@Gesellschaft, IBAN=@IBAN, BIC=@ WHERE KassenNr=@KassenNr AND BelegNr=@BelegNr"
        Dim cmd As New SQLite.SQLiteCommand(SQL, Connection)
        insertBelegDaten(cmd, objBeleg)

        Return cmd.ExecuteNonQuery() = 1
    End Function
    ''' <summary>
    ''' Adds one typed parameter per receipt field. Numbers and codes go in as Int32, amounts and
    ''' percentages as Double, flags as Boolean, times as DateTime, and text as String. Since
    ''' Parameters.Add appends, cmd must not already carry these names, which is why each caller
    ''' passes a newly built command.
    ''' </summary>
    Private Sub insertBelegDaten(ByRef cmd As SQLite.SQLiteCommand, ByRef objBeleg As clsKassenBeleg)
        With objBeleg
            cmd.Parameters.Add("@KassenNr", DbType.Int32).Value = .KassenNr
            cmd.Parameters.Add("@BelegNr", DbType.Int32).Value = .BelegNr
            cmd.Parameters.Add("@KassiererNummer", DbType.Int32).Value = .KassiererNummer
            cmd.Parameters.Add("@Bemerkung", DbType.String).Value = .Bemerkung
            cmd.Parameters.Add("@RechnungNr", DbType.String).Value = .RechnungNr
            cmd.Parameters.Add("@AdrGruppe", DbType.Int32).Value = .AdrGruppe
            cmd.Parameters.Add("@AdrNummer", DbType.Int32).Value = .AdrNummer
            cmd.Parameters.Add("@Kundensuchname", DbType.String).Value = .Kundensuchname
            cmd.Parameters.Add("@Zahlungszeit", DbType.DateTime).Value = .Zahlungszeit
            cmd.Parameters.Add("@Datum", DbType.DateTime).Value = .Datum
            cmd.Parameters.Add("@Geparkt", DbType.Boolean).Value = .Geparkt
            cmd.Parameters.Add("@Storniert", DbType.Boolean).Value = .Storniert
            cmd.Parameters.Add("@Storno", DbType.Boolean).Value = .Storno
            cmd.Parameters.Add("@Nachlass_Proz", DbType.Double).Value = .Nachlass_Proz
            cmd.Parameters.Add("@Nachlass_EUR", DbType.Double).Value = .Nachlass_EUR
            cmd.Parameters.Add("@StornoBemerkung", DbType.String).Value = .StornoBemerkung
            cmd.Parameters.Add("@Initialien", DbType.String).Value = .Initialien
            cmd.Parameters.Add("@LetzterAbgleich", DbType.DateTime).Value = .LetzterAbgleich
            cmd.Parameters.Add("@Gebucht", DbType.Boolean).Value = .Gebucht
            cmd.Parameters.Add("@BuchungsDatum", DbType.DateTime).Value = .Buchungsdatum
            cmd.Parameters.Add("@ZahlungsBetrag", DbType.Double).Value = .ZahlungsBetrag
            cmd.Parameters.Add("@ÜbergabeBetrag", DbType.Double).Value = .ÜbergabeBetrag
            cmd.Parameters.Add("@RückgabeBetrag", DbType.Double).Value = .Rückgabebetrag
            cmd.Parameters.Add("@Skonto", DbType.Double).Value = .Skonto
            cmd.Parameters.Add("@Zahlungsart", DbType.Int32).Value = .ZahlungsArt
            cmd.Parameters.Add("@GiroKontoNr", DbType.Int32).Value = .GiroKontoNr
            cmd.Parameters.Add("@BLZ", DbType.String).Value = .BLZ
            cmd.Parameters.Add("@BelegArt", DbType.Int32).Value = .BelegArt
            cmd.Parameters.Add("@Konto_Inhaber", DbType.String).Value = .Konto_Inhaber
            cmd.Parameters.Add("@Gesellschaft", DbType.String).Value = .Gesellschaft
            cmd.Parameters.Add("@IBAN", DbType.String).Value = .IBAN
            cmd.Parameters.Add("@BIC", DbType.String).Value = .BIC
        End With
    End Sub
    ''' <summary>
    ''' Returns Nothing unless the query yields exactly one row, so both a missing receipt and a
    ''' duplicated key pair give Nothing.
    ''' </summary>
    Public Function getBelegObject(BelegNr As Long, KassenNr As Long) As clsKassenBeleg
        'Beleg suchen
        Dim objBeleg As New clsKassenBeleg(Me)
        ' Marked as loaded before the lookup; on a miss this object is simply dropped.
        objBeleg.isFromDB = True
        ' The Long arguments are concatenated into the SQL text as digits; for BelegNr 15 and
        ' KassenNr 2 the statement ends in WHERE BelegNr=15 AND KassenNr=2.
        Dim dtBelegData = executeQueryDataTable("SELECT * FROM KassenBelege WHERE BelegNr=" & BelegNr & " AND KassenNr=" & KassenNr, Connection)
        If dtBelegData.Rows.Count = 1 Then
            'Gefunden
            objBeleg.KassenNr = dtBelegData.Rows(0)("KassenNr")
            objBeleg.BelegNr = dtBelegData.Rows(0)("BelegNr")
            objBeleg.KassiererNummer = dtBelegData.Rows(0)("KassiererNummer")
            objBeleg.Bemerkung = dtBelegData.Rows(0)("Bemerkung")
            objBeleg.RechnungNr = dtBelegData.Rows(0)("RechnungNr")
            objBeleg.AdrGruppe = dtBelegData.Rows(0)("AdrGruppe")
            objBeleg.AdrNummer = dtBelegData.Rows(0)("AdrNummer")
            objBeleg.Kundensuchname = dtBelegData.Rows(0)("Kundensuchname")
            objBeleg.Zahlungszeit = dtBelegData.Rows(0)("Zahlungszeit")
            objBeleg.Datum = dtBelegData.Rows(0)("Datum")
            objBeleg.Geparkt = dtBelegData.Rows(0)("Geparkt")
            objBeleg.Storniert = dtBelegData.Rows(0)("Storniert")
            objBeleg.Storno = dtBelegData.Rows(0)("Storno")
            objBeleg.Nachlass_Proz = dtBelegData.Rows(0)("Nachlass_Proz")
            objBeleg.Nachlass_EUR = dtBelegData.Rows(0)("Nachlass_EUR")
            objBeleg.StornoBemerkung = dtBelegData.Rows(0)("StornoBemerkung")
            objBeleg.Initialien = dtBelegData.Rows(0)("Initialien")
            objBeleg.LetzterAbgleich = dtBelegData.Rows(0)("LetzterAbgleich")
            objBeleg.Gebucht = dtBelegData.Rows(0)("Gebucht")
            objBeleg.Buchungsdatum = dtBelegData.Rows(0)("BuchungsDatum")
            objBeleg.ZahlungsBetrag = dtBelegData.Rows(0)("ZahlungsBetrag")
            objBeleg.ÜbergabeBetrag = dtBelegData.Rows(0)("ÜbergabeBetrag")
            objBeleg.Rückgabebetrag = dtBelegData.Rows(0)("RückgabeBetrag")
            objBeleg.Skonto = dtBelegData.Rows(0)("Skonto")
            objBeleg.ZahlungsArt = dtBelegData.Rows(0)("Zahlungsart")
            objBeleg.GiroKontoNr = dtBelegData.Rows(0)("GiroKontoNr")
            objBeleg.BLZ = dtBelegData.Rows(0)("BLZ")
            objBeleg.BelegArt = dtBelegData.Rows(0)("BelegArt")
            objBeleg.Konto_Inhaber = dtBelegData.Rows(0)("Konto_Inhaber")
            objBeleg.Gesellschaft = dtBelegData.Rows(0)("Gesellschaft")
            objBeleg.IBAN = dtBelegData.Rows(0)("IBAN")
            objBeleg.BIC = dtBelegData.Rows(0)("BIC")

            ' The positions are looked up with the same BelegNr and KassenNr, so the receipt
            ' receives only its own items; an empty list means none were stored.
            objBeleg.setListPositionen(getListPositionen(BelegNr, KassenNr))

            ' The receipt is returned only after its positions are attached.
            Return objBeleg

        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Inserts the positions in list order, one new command each; an empty list writes nothing and
    ''' returns True.
    ''' </summary>
    Private Function SaveKassePositionen(ByRef objPositionen As List(Of GALRIVIK.clsKassePosition)) As Boolean
        For i = 0 To objPositionen.Count - 1
            With objPositionen(i)
                Dim SQL As String = ""
                ' The 19 placeholders must match the names bound by insertPositionsDaten.
                SQL = "INSERT INTO KassePositionen (KassenNr, BelegNr, LfdNr, " & _
                                                     "ArtikelIdent, ISBN, ArtikelNr, Matchcode, " & _
                                                     "Bezeichnung, Beschreibung, Menge, VK, Gesamt, Datum, " & _
                                                     "MWST, VorgangsArt, Rabatt, Reservierungsnummer, " & _
                                                     "GutscheinVonKasse, Gebucht) VALUES (@KassenNr, " & _
                                                     "@BelegNr, @LfdNr, " & _
                                                     "@ArtikelIdent, @ISBN, @ArtikelNr, @Matchcode, " & _
                                                     "@Bezeichnung, @Beschreibung, @Menge, @VK, @Gesamt, @Datum, " & _
                                                     "@MWST, @VorgangsArt, @Rabatt, @Reservierungsnummer, " & _
                                                     "@GutscheinVonKasse, @Gebucht)"
                ' A new command per position keeps parameters from the previous iteration out of
                ' this insert.
                Dim cmd As New SQLite.SQLiteCommand(SQL, Connection)
                insertPositionsDaten(cmd, objPositionen(i))
                ' At the first insert that does not report exactly one row, the loop stops and
                ' returns False, so positions after it are not written.
                If cmd.ExecuteNonQuery() <> 1 Then
                    ExecuteNonQuery("DELETE FROM KassePositionen WHERE KassenNr = ......", Connection, False, True)
                    Return False
                End If

            End With
        Next
        Return True
    End Function
    ''' <summary>
    ''' Issues one UPDATE per position, keyed by KassenNr, BelegNr and LfdNr. The affected-row count
    ''' of each statement is not checked.
    ''' </summary>
    Private Sub UpdateKassePositionen(objPositionen As List(Of GALRIVIK.clsKassePosition))
        For i = 0 To objPositionen.Count - 1
            Dim SQL As String = ""
            SQL = "UPDATE KassePositionen SET KassenNr=@KassenNr, BelegNr=@BelegNr, " & _
                            "LfdNr=@LfdNr, ArtikelIdent=@ArtikelIdent, ISBN=@ISBN, " & _
                            "ArtikelNr=@ArtikelNr, Matchcode=@Matchcode, Bezeichnung=@Bezeichnung, " & _
                            "Beschreibung=@BeschreibungMenge=@Menge, " & _
                            "VK=@VK, Gesamt=@Gesamt, Datum=@Datum, MWST=@MWSTVorgangsArt=@VorgangsArt, " & _
                            "Rabatt=@Rabatt, Reservierungsnummer=@Reservierungsnummer, " & _
                            "GutscheinVonKasse=@GutscheinVonKasse, Gebucht=@GebuchtWHERE KassenNr=@KassenNr " & _
                            "AND BelegNr=@BelegNr AND LfdNr=@LfdNr"
            ' As in the insert path, each position gets its own command so that appended
            ' parameters do not pile up.
            Dim cmd As New SQLite.SQLiteCommand(SQL, Connection)
            insertPositionsDaten(cmd, objPositionen(i))
            cmd.ExecuteNonQuery()
        Next

    End Sub
    ''' <summary>
    ''' Binds 19 parameters in the same appending way as insertBelegDaten, so cmd must be new. Mwst
    ''' and GutscheinVonKasse go in as Int32, VorgangsArt as String, and VK, Gesamt and Rabatt as
    ''' Double.
    ''' </summary>
    Private Sub insertPositionsDaten(ByRef cmd As SQLite.SQLiteCommand, ByRef objPosition As clsKassePosition)
        With objPosition
            cmd.Parameters.Add("@KassenNr", DbType.Int32).Value = .KassenNr
            cmd.Parameters.Add("@BelegNr", DbType.Int32).Value = .BelegNr
            cmd.Parameters.Add("@LfdNr", DbType.Int32).Value = .LfdNr
            cmd.Parameters.Add("@ArtikelIdent", DbType.Int32).Value = .ArtikelIdent
            cmd.Parameters.Add("@ISBN", DbType.String).Value = .ISBN
            cmd.Parameters.Add("@ArtikelNr", DbType.String).Value = .ArtikelNR
            cmd.Parameters.Add("@Matchcode", DbType.String).Value = .Matchcode
            cmd.Parameters.Add("@Bezeichnung", DbType.String).Value = .Bezeichnung
            cmd.Parameters.Add("@Beschreibung", DbType.String).Value = .Beschreibung
            cmd.Parameters.Add("@Menge", DbType.Int32).Value = .Menge
            cmd.Parameters.Add("@VK", DbType.Double).Value = .VK
            cmd.Parameters.Add("@Gesamt", DbType.Double).Value = .Gesamt
            cmd.Parameters.Add("@Datum", DbType.DateTime).Value = .Datum
            cmd.Parameters.Add("@MWST", DbType.Int32).Value = .Mwst
            cmd.Parameters.Add("@VorgangsArt", DbType.String).Value = .VorgangsArt
            cmd.Parameters.Add("@Rabatt", DbType.Double).Value = .Rabatt
            cmd.Parameters.Add("@Reservierungsnummer", DbType.String).Value = .Reservierungsnummer
            cmd.Parameters.Add("@GutscheinVonKasse", DbType.Int32).Value = .GutscheinVonKasse
            cmd.Parameters.Add("@Gebucht", DbType.Boolean).Value = .Gebucht
        End With
    End Sub
    ''' <summary>
    ''' Always returns a list and never Nothing; with no matching rows it is empty. The query has no
    ''' ORDER BY, so the order is whatever SQLite returns and is not necessarily by LfdNr.
    ''' </summary>
    Private Function getListPositionen(BelegNr As Long, KassenNr As Long) As List(Of GALRIVIK.clsKassePosition)
        Dim result As New List(Of GALRIVIK.clsKassePosition)
        Dim dtPositionsData = executeQueryDataTable("SELECT * FROM KassePositionen WHERE BelegNr=" & BelegNr & " AND KassenNr=" & KassenNr, Connection)
        If dtPositionsData.Rows.Count > 0 Then
            For i = 0 To dtPositionsData.Rows.Count - 1
                Dim objPosition As New clsKassePosition
                ' Each position is marked isFromDB, in the same way as the receipt in
                ' getBelegObject.
                objPosition.isFromDB = True
                ' Like the receipt columns, each value is converted implicitly from the DataRow's
                ' Object to the property type.
                objPosition.KassenNr = dtPositionsData.Rows(i)("KassenNr")
                objPosition.BelegNr = dtPositionsData.Rows(i)("BelegNr")
                objPosition.LfdNr = dtPositionsData.Rows(i)("LfdNr")
                objPosition.ArtikelIdent = dtPositionsData.Rows(i)("ArtikelIdent")
                objPosition.ISBN = dtPositionsData.Rows(i)("ISBN")
                objPosition.ArtikelNR = dtPositionsData.Rows(i)("ArtikelNr")
                objPosition.Matchcode = dtPositionsData.Rows(i)("Matchcode")
                objPosition.Bezeichnung = dtPositionsData.Rows(i)("Bezeichnung")
                objPosition.Beschreibung = dtPositionsData.Rows(i)("Beschreibung")
                objPosition.Menge = dtPositionsData.Rows(i)("Menge")
                objPosition.VK = dtPositionsData.Rows(i)("VK")
                objPosition.Gesamt = dtPositionsData.Rows(i)("Gesamt")
                objPosition.Datum = dtPositionsData.Rows(i)("Datum")
                objPosition.Mwst = dtPositionsData.Rows(i)("MWST")
                objPosition.VorgangsArt = dtPositionsData.Rows(i)("VorgangsArt")
                objPosition.Rabatt = dtPositionsData.Rows(i)("Rabatt")
                objPosition.Reservierungsnummer = dtPositionsData.Rows(i)("Reservierungsnummer")
                objPosition.GutscheinVonKasse = dtPositionsData.Rows(i)("GutscheinVonKasse")
                objPosition.Gebucht = dtPositionsData.Rows(i)("Gebucht")

                result.Add(objPosition)
            Next
            Return result
        End If
        Return result
    End Function
    Public Sub Einparken(objBeleg As clsKassenBeleg)

    End Sub

    ''' <summary>
    ''' Used when the class is created without arguments; it prepares storage before the shared
    ''' globals object is built.
    ''' </summary>
    Sub New()

        ' Creates the directory part of DBPATH_KASSE first, so the folder exists before
        ' GlobaleVariablen is built with this instance.
        objutil.checkAndCreateFolder(IO.Path.GetDirectoryName(DBPATH_KASSE))
        GlobaleVariablen = New GlobaleVariablenSQL(Me)
    End Sub
    Public Overrides Sub UpdateDB(CurVersion As Integer)

    End Sub

End Class
