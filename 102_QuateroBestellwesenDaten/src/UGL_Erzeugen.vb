' Turns a selected order process into a fixed-width, 200-character-per-line order interface file
' and records each step in the Laum_* tables. GC_Online_Anlegen is the entry point: it rejects a
' request number that already exists, creates the head (KopfAnlegen), then the positions and texts
' (PositionenAnlegen), and finally writes the file (GC_OnlineSchreiben). The file is always
' written in the same order: head, address, positions with their texts, end record. The writer
' opened by the head step is kept in the shared [file] property and closed only by the end step.
' Every GC_ write step rereads its data from the Laum_* tables by the head number, not from the
' in-memory rows.
Imports Quatero.Bestellwesen.Interface
Imports Quatero.Basis.Datentypen
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports QUATERO.GC_Dateien

Partial Public Class UGL_Erzeugen
    ''' <summary>
    ''' Written into the Version column of Laum_Kopf and from there into the head record, truncated
    ''' to five characters.
    ''' </summary>
    Private Const GC_Version As String = "04.00"

    ''' <summary>
    ''' Rows to transfer; PositionenAnlegen handles only rows whose OK flag is True, and
    ''' GC_Online_Anlegen refuses to start when this is Nothing or empty.
    ''' </summary>
    Property BestellPositionen() As clsDaten_BestellElemente_Anzeige
    Property AnfrageNummer As String
    Property Kundennummer As String
    Property Lieferantennummer As String
    Property AnfrageAn As String
    Property AnfrageArt As String
    ''' <summary>
    ''' GC_Online_Anlegen passes the negation of this flag as NurErzeugen, so False means the file
    ''' is only created and no upload dialog is shown.
    ''' </summary>
    Property SofortSenden As Boolean = False
    ''' <summary>
    ''' Target folder used when the file is only created; an empty value makes Online_DateiName fall
    ''' back to the configured UGL folder.
    ''' </summary>
    Property Pfad As String = ""
    Property Bearbeiten As Boolean = False
    Property NurErzeugen As Boolean = False


    ''' <summary>
    ''' Doubles every apostrophe so the value can sit inside a single-quoted SQL literal, e.g. a'b
    ''' becomes a''b; all hand-built queries here route user values through it.
    ''' </summary>
    Private Function SqlWert(Wert As String) As String
        Return Replace(Wert, "'", "''")
    End Function

    ''' <summary>
    ''' Guards against duplicates: any non-empty head number found for the full AnfrageNummer counts
    ''' as already present.
    ''' </summary>
    Private Function SchonDa() As Boolean
        Dim Nummer As String = Vorgabewerte.SqlConnector.DLookUp("Nummer", "Laum_Kopf", "AnfrageNummer='" & SqlWert(AnfrageNummer) & "'")
        Return Not UtilString.IsStringLeer(Nummer)
    End Function

    ''' <summary>
    ''' Draws the next number from the Online number range; the result becomes the Laum_Kopf key and
    ''' is empty when the range hands out nothing.
    ''' </summary>
    Private Function NeueOnlineNummer() As String
        Dim lNummern As New Quatero.Basis.Nummernkreise
        lNummern.BelegArt = Basis.Nummernkreise.Beleg.Online
        lNummern.NeueNummer()
        NeueOnlineNummer = lNummern.NeueBelegNummer
    End Function

    ''' <summary>
    ''' Builds one Laum_Kopf row from the properties plus the BestellKopf row of BestellVorgang, and
    ''' returns the new head number through NeueNummer for the later steps. Every text value is cut
    ''' to its column width with Left, so overlong input is shortened rather than rejected.
    ''' </summary>
    Private Function KopfAnlegen(BestellVorgang As String, ByRef NeueNummer As String) As Boolean
        Try
            Dim iShortInsert = New Quatero.Basis.Datenbank.SqlShortInsert("Laum_Kopf")
            ' Neue Nummer besorgen
            NeueNummer = NeueOnlineNummer()
            ' Without a number nothing is inserted, and the caller gets False.
            If (UtilString.IsStringLeer(NeueNummer)) Then
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es wurde keine neue online Nummer von den Nummernkreisen vergeben", "Anlegen nicht möglich - keine Nummer", "OK")
                KopfAnlegen = False
                Exit Function
            End If

            iShortInsert.AddFeldWithValue("Nummer", UtilString.Left(UtilString.NZ(NeueNummer), 10))
            iShortInsert.AddFeldWithValue("KundenNrBeiGH", UtilString.Left(UtilString.NZ(Kundennummer), 10))
            iShortInsert.AddFeldWithValue("LieferantNrDesGH", UtilString.NZ(Lieferantennummer))
            iShortInsert.AddFeldWithValue("AnfrageArt", UtilString.Left(UtilString.NZ(AnfrageArt), 2))
            iShortInsert.AddFeldWithValue("AnfrageNummer", UtilString.Left(UtilString.NZ(AnfrageNummer), 15))
            iShortInsert.AddFeldWithValue("LetzteÄnderung", UtilString.NZ(Now))
            iShortInsert.AddFeldWithValue("AnfrageAn", UtilString.Left(UtilString.NZ(AnfrageAn), 4))
            iShortInsert.AddFeldWithValue("Version", UtilString.Left(UtilString.NZ(GC_Version), 5))
            ' Status 01 marks a head that exists but has no file yet; GC_KopfSatzSchreiben moves
            ' it to 02.
            iShortInsert.AddFeldWithValue("Status", "01")
            Dim MandantenWaehrung As New Basis.Waehrung
            Dim MandantingerWaehrungDinKuerzel As String
            MandantingerWaehrungDinKuerzel = MandantenWaehrung.WKZ
            ' The currency code is taken from the house currency, not from the order.
            iShortInsert.AddFeldWithValue("WKZ", UtilString.Left(UtilString.NZ(Basis.Waehrung.GetHauswaehrung.DINWKZ), 3))

            ' BestellKopf
            Dim tblBestell As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM BestellKopf WHERE Nummer='" & SqlWert(BestellVorgang) & "'")
            ' The insert runs inside the loop, so a BestellKopf number that matches no row creates
            ' no Laum_Kopf row, although the END row below is still inserted.
            For Each Zeile As DataRow In tblBestell.Rows
                ' Sachbearbeiter
                If (UtilString.IsStringLeer(Zeile("Sachbearbeiter"))) Then
                    iShortInsert.AddFeldWithValue("Sachbearbeiter", "unbekannt")
                Else
                    iShortInsert.AddFeldWithValue("Sachbearbeiter", UtilString.Left(Zeile("Sachbearbeiter"), 40))
                End If

                ' Name / Suchname = Lieferant
                iShortInsert.AddFeldWithValue("P_Suchname", UtilString.Left(UtilString.NZ(Zeile("Name1")), 40))
                ' Bezeichnung
                iShortInsert.AddFeldWithValue("P_Bezeichnung", "Kom. " & UtilString.Left(Zeile("Bezeichnung"), 30))
                ' KundenAuftragsText = Kommissionsnummer
                iShortInsert.AddFeldWithValue("KundenAuftragsText", UtilString.Left(UtilString.NZ(Zeile("KommissionsNr")), 50))
                'LieferDatum
                iShortInsert.AddFeldWithValue("LieferDatum", UtilString.NZ(Zeile("LieferDatum")))
                ' Lieferadresse
                If (Not UtilString.IsStringLeer(Zeile("L_Name1")) And Not UtilString.IsStringLeer(Zeile("L_Ort"))) Then
                    Dim iAdr As New SqlShortInsert("Laum_Adresse")
                    iAdr.AddFeldWithValue("Kopfnummer", UtilString.NZ(Zeile("NeueNummer")))
                    iAdr.AddFeldWithValue("Kennung", "ADR")
                    iAdr.AddFeldWithValue("Name1", UtilString.Left(UtilString.NZ(Zeile("L_Anrede")), 30))
                    iAdr.AddFeldWithValue("Name2", UtilString.Left(UtilString.NZ(Zeile("L_Name1")), 30))
                    iAdr.AddFeldWithValue("Name3", UtilString.Left(UtilString.NZ(Zeile("L_Name2")), 30))
                    iAdr.AddFeldWithValue("Strasse", UtilString.Left(UtilString.NZ(Zeile("L_Strasse")), 30))
                    iAdr.AddFeldWithValue("Land", UtilString.NZ(Zeile("L_Land")))
                    iAdr.AddFeldWithValue("PLZ", UtilString.NZ(Zeile("L_PLZ")))
                    iAdr.AddFeldWithValue("Ort", UtilString.Left(UtilString.NZ(Zeile("L_Ort")), 30))
                    iAdr.Execute()
                End If
                iShortInsert.Execute()
            Next

            ' LAUM_End Satz anlegen
            Vorgabewerte.SqlConnector.RunSql("INSERT INTO Laum_END (KopfNummer,Kennung) Values ('" & SqlWert(NeueNummer) & "','END')")
            KopfAnlegen = True

        Catch ex As Exception
            MsgBox(ex.ToString)
            KopfAnlegen = False
        End Try
    End Function

    ''' <summary>
    ''' Looks up an article by HKZ and order number. PreisEinheit is preset to a single blank, so a
    ''' miss or an error leaves a blank unit. On a hit, the PreisPer value of the first matching row
    ''' is returned and the result is True.
    ''' </summary>
    Private Function ArtikelChecken(Hkz As String, BestellNr As String, ByRef PreisEinheit As String) As Boolean
        Try
            'Schauen ob Artikel vorhanden ist
            PreisEinheit = " "
            Dim tblArtikel As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT PreisPer,HKZ FROM Artikel WHERE HKZ='" & SqlWert(Hkz) & "' AND BestellNr='" & SqlWert(BestellNr) & "'")
            If (Not tblArtikel Is Nothing AndAlso tblArtikel.Rows.Count > 0) Then
                PreisEinheit = tblArtikel.Rows(0)("PreisPer")
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores the three text lines of one position in Laum_Texte under the head number and the
    ''' position number PosNummerHw. The other position number is fixed to ten zeros.
    ''' </summary>
    Private Function TexteAnlegen(r As clsDaten_BestellElemente_Anzeige_Row, NeueNummer As Integer, PosNummerHw As String) As Boolean
        Try

            Dim iShortInsert = New SqlShortInsert("Laum_Texte")
            iShortInsert.AddFeldWithValue("KopfNummer", UtilString.NZ(NeueNummer))
            iShortInsert.AddFeldWithValue("PosNrGH", UtilString.RepeatString(10, "0"))
            iShortInsert.AddFeldWithValue("PosNrHW", PosNummerHw)
            iShortInsert.AddFeldWithValue("Text_1", UtilString.NZ(r.Text1))
            iShortInsert.AddFeldWithValue("Text_2", UtilString.NZ(r.Text2))
            iShortInsert.AddFeldWithValue("Text_3", UtilString.NZ(r.Text3))
            iShortInsert.Execute()
            TexteAnlegen = True
        Catch ex As Exception
            MsgBox(ex.ToString)
            TexteAnlegen = False
        End Try
    End Function

    ''' <summary>
    ''' Walks the selected rows and lets BestellungBesetzen fill the position for each one, passing
    ''' in the flags and PosNummerHw. Texts are stored only when SchonDa comes back True from that
    ''' call, which is why SchonDa is reset to False before every row.
    ''' </summary>
    Private Function PositionenAnlegen(BestellVorgang As String, NeueNummer As String) As Boolean
        Dim ShowError As String = "Kennziffer"
        Dim besonderekennziffer As String = "KopfNummer"
        Dim PosNummer As Integer = 1

        Try

            PositionenAnlegen = True
            Dim SchonDa As Boolean = False
            Dim Bestellung_IstDa As Boolean = False
            Dim PosNummerHw As String = ""

            If (BestellPositionen IsNot Nothing AndAlso BestellPositionen.Rows.Count > 0) Then
                For Each r As clsDaten_BestellElemente_Anzeige_Row In BestellPositionen.Rows
                    If (r.OK = True) Then
                        SchonDa = False
                        BestellungBesetzen(r, SchonDa, NeueNummer, Bestellung_IstDa, PosNummerHw)
                        If (SchonDa = True) Then
                            TexteAnlegen(r, NeueNummer, PosNummerHw)
                        End If
                    End If
                Next
            Else
                ' An empty selection is reported with the process number and yields False, with
                ' nothing stored.
                PositionenAnlegen = False
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es konnte keine Daten zu dem Vorgang: " & BestellVorgang & " gefunden werden", "Keine Daten", "OK")
            End If
        Catch ex As Exception
            PositionenAnlegen = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Builds the next file name from a daily counter kept in the global settings. The counter
    ''' restarts whenever the stored date differs from today, so the first file of a day gets suffix
    ''' 001.
    ''' </summary>
    Private Function Online_DateiName(Optional Pfad As String = "") As String
        Try
            ' Positionstabelle bestellen
            If (DateDiff(DateInterval.Day, VorgabenVerwalten.globalVorgaben.Online_Datum, Now.Date) <> 0) Then
                VorgabenVerwalten.globalVorgaben.Online_Datum = Now.Date
                VorgabenVerwalten.globalVorgaben.Online_LfdNr = 0
            End If

            ' Example: the counter stands at 6, so NeueNr is 7 and the extension becomes 007; once
            ' NeueNr passes 999, the stored counter goes back to 0.
            Dim NeueNr As Integer = VorgabenVerwalten.globalVorgaben.Online_LfdNr + 1
            If (NeueNr > 999) Then
                VorgabenVerwalten.globalVorgaben.Online_LfdNr = 0
            Else
                VorgabenVerwalten.globalVorgaben.Online_LfdNr = NeueNr
            End If

            ' The name part is the last three digits of the year plus a two-digit month and day;
            ' adding 100 forces the leading zero, e.g. month 7 gives 107 and then 07.
            Dim DateiNameTeil As String = Trim(Right(Now.Year, 3)) _
                                        & Right(Trim(Str(Now.Month + 100)), 2) _
                                        & Right(Trim(Str(Now.Day + 100)), 2)
            If (UtilString.IsStringLeer(Pfad)) Then
                Pfad = VorgabenVerwalten.globalVorgaben.UGLPfad
            End If

            If (Not My.Computer.FileSystem.DirectoryExists(Pfad)) Then
                My.Computer.FileSystem.CreateDirectory(Pfad)
            End If
            ' Pfad is joined to the name directly, so it must already end with a directory
            ' separator for the file to land inside that folder.
            Return Pfad & "A" & DateiNameTeil & "." & Format(NeueNr, "000")
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writer shared by the GC_ methods; it is opened by GC_KopfSatzSchreiben and closed by
    ''' GC_EndSatzSchreiben, so these must run in that order on one instance.
    ''' </summary>
    Public Property [file] As IO.StreamWriter

    ''' <summary>
    ''' Opens Datei (overwriting it, ASCII encoding) and writes the head record from the Laum_Kopf
    ''' row. It then stores status 02 and the file name on the head, so a later run for the same
    ''' head writes to the same file.
    ''' </summary>
    Private Function GC_KopfSatzSchreiben(Nummer As String, Datei As String) As Boolean
        Try
            GC_KopfSatzSchreiben = True
            [file] = My.Computer.FileSystem.OpenTextFileWriter(Datei, False, System.Text.Encoding.ASCII)
            Dim tblKopf As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM Laum_Kopf WHERE Nummer='" & SqlWert(Nummer) & "'")
            If Not tblKopf Is Nothing AndAlso tblKopf.Rows.Count > 0 Then
                Dim LineKopf As String
                Dim Datum As String
                Dim Kopf As DataRow = tblKopf.Rows(0)

                ' The delivery date becomes eight characters of year, month and day; without a
                ' date the field is eight blanks.
                If (Not UtilString.IsStringLeer(Kopf("LieferDatum"))) Then
                    Datum = Format("{0, -4}", Year(CDate(Kopf("LieferDatum")))) & Format("{0, -2}", Right(Trim(Str(Month(CDate(Kopf("LieferDatum"))) + 100)), 2)) & Format("{0, -2}", Right(Trim(Str(DateAndTime.Day(CDate(Kopf("LieferDatum"))) + 100)), 2))
                Else
                    Datum = Space(8)
                End If


                ' Fixed widths in order: identifier 3, customer number 10, supplier number 10,
                ' request type 2, request number 15, then the 50-character order text, 15 blanks,
                ' the date and currency code.
                LineKopf = Format("{0, -3}", Kopf("Kennung")).PadRight(3) _
                        & Format("{0, -10}", Kopf("KundenNrBeiGH")).PadRight(10) _
                        & Format("{0, -10}", Kopf("LieferantNrDesGH")).PadRight(10) _
                        & Format("{0, -2}", Kopf("AnfrageArt").PadRight(2))

                LineKopf = LineKopf & Format("{0, -15}", Kopf("AnfrageNummer").PadRight(15))

                'ist das besser als den Dienstleistungstext zur Lieferantendatei zu Übergeben
                If (Not UtilString.IsStringLeer(Kopf("KundenAuftragsText"))) Then
                    LineKopf = LineKopf & Format("{0, -50}", Kopf("KundenAuftragsText").PadRight(50))
                Else
                    LineKopf = LineKopf & Format("{0, -50}", Space(50))
                End If

                LineKopf = LineKopf & Space(15)
                LineKopf = LineKopf & Datum

                LineKopf = LineKopf & Format("{0, -3}", Kopf("WKZ")).PadRight(3)

                LineKopf = LineKopf & Format("{0, -5}", Kopf("Version").PadRight(5))

                If (Not UtilString.IsStringLeer(Kopf("Sachbearbeiter"))) Then
                    LineKopf = LineKopf & Format("{0, -40}", Kopf("Sachbearbeiter").PadRight(40))
                Else
                    LineKopf = LineKopf & Space(40)
                End If

                ' The appended blanks push the line past 200 characters; cutting at 200 then
                ' leaves the tail blank and gives every record the same length.
                LineKopf = LineKopf & Space(100)

                ' 181-200 immer leer lassen
                LineKopf = UtilString.Left(LineKopf, 200)

                ' Satz Kopfdaten
                Me.[file].WriteLine(UtilString.WinToDos(LineKopf))

                Vorgabewerte.SqlConnector.RunSql("Update Laum_Kopf SET Status='02', Dateiname='" & SqlWert(Datei) & "' Where Nummer='" & SqlWert(Nummer) & "'")
            Else
                GC_KopfSatzSchreiben = False
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es konnten keine Daten gefunden werden", "", "OK")
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes one address record from the first Laum_Adresse row of the head; a head without an
    ''' address writes nothing and still returns True.
    ''' </summary>
    Private Function GC_AdressSatzSchreiben(Nummer As String) As Boolean
        Try
            GC_AdressSatzSchreiben = True
            Dim LineText As String
            Dim LineEnd As String

            Dim tblText As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM Laum_Adresse WHERE KopfNummer='" & SqlWert(Nummer) & "'")
            If (tblText Is Nothing OrElse tblText.Rows.Count = 0) Then
                Return True
            End If
            Dim Kopf As DataRow = tblText.Rows(0)
            ' Layout: the stored identifier, three name lines and the street at 30 characters
            ' each, then country, a 6-character postal code and a 30-character city, padded to
            ' 200.
            LineText = Kopf("Kennung")
            If (Not UtilString.IsStringLeer(Kopf("Name1"))) Then LineText = LineText & Format("{0, -30}", Kopf("Name1").PadRight(30)) Else LineText = LineText & Space(30)
            If (Not UtilString.IsStringLeer(Kopf("Name2"))) Then LineText = LineText & Format("{0, -30}", Kopf("Name2").PadRight(30)) Else LineText = LineText & Space(30)
            If (Not UtilString.IsStringLeer(Kopf("Name3"))) Then LineText = LineText & Format("{0, -30}", Kopf("Name3").PadRight(30)) Else LineText = LineText & Space(30)

            If (Not UtilString.IsStringLeer(Kopf("Straße"))) Then LineText = LineText & Format("{0, -30}", Kopf("Straße").PadRight(30)) Else LineText = LineText & Space(30)
            If (Not UtilString.IsStringLeer(Kopf("Land"))) Then LineText = LineText & Format("{0, -3}", Kopf("Land").PadRight(30)) Else LineText = LineText & Space(3)

            LineText = LineText & Format("{0, -6}", Kopf("PLZ").PadRight(6)) _
                        & Format("{0, -30}", Kopf("Ort").PadRight(30))

            LineEnd = LineText & Space(100)
            LineEnd = UtilString.Left(LineEnd, 200)

            [file].WriteLine(UtilString.WinToDos(LineEnd))

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the Laum_Texte rows of one position, each as identifier, both position numbers as
    ''' ten-digit zero-filled numbers, and four text fields of 40 characters.
    ''' </summary>
    Private Function GC_TexteSchreiben(Nummer As String, PosNrHW As String) As Boolean
        GC_TexteSchreiben = True
        Dim tblText As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM Laum_Texte WHERE KopfNummer='" & SqlWert(Nummer) & "' AND PosNrHW='" & SqlWert(PosNrHW) & "' Order By PosNrHW")
        If (tblText Is Nothing OrElse tblText.Rows.Count = 0) Then
            Exit Function
        End If
        Dim LineText As String
        Dim LineEnd As String
        For Each Kopf As DataRow In tblText.Rows
            LineText = Kopf("Kennung") _
                        & Format(UtilInt.NZ(Kopf("PosNrHW")), "0000000000") _
                        & Format(UtilInt.NZ(Kopf("PosNrGH")), "0000000000")
            If (Not UtilString.IsStringLeer(Kopf("Text_1"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_1").PadRight(40)) Else LineText = LineText & Space(40)
            If (Not UtilString.IsStringLeer(Kopf("Text_2"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_2").PadRight(40)) Else LineText = LineText & Space(40)
            If (Not UtilString.IsStringLeer(Kopf("Text_3"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_3").PadRight(40)) Else LineText = LineText & Space(40)
            If (Not UtilString.IsStringLeer(Kopf("Text_4"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_4").PadRight(40)) Else LineText = LineText & Space(40)

            LineEnd = LineText & Space(100)
            LineEnd = UtilString.Left(LineEnd, 200)
            [file].WriteLine(UtilString.WinToDos(LineEnd))
        Next
    End Function

    ''' <summary>
    ''' Writes the position records in LaufendeNummer order. Text records for a position come before
    ''' its position line, but only when the row's HKZ differs from the head's AnfrageAn, or when
    ''' the row has no article number.
    ''' </summary>
    Private Function GC_PositionenSchreiben(Nummer As String, HKZ As String) As Boolean
        GC_PositionenSchreiben = True
        Dim tblPositionen As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM Laum_Positionen WHERE KopfNummer='" & SqlWert(Nummer) & "' Order By LaufendeNummer")
        If (tblPositionen Is Nothing OrElse tblPositionen.Rows.Count = 0) Then
            ' An empty position list is reported but returns True, so the caller still writes the
            ' end record and closes the file.
            EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es konnten keine Positionen gefunden werden", "", "OK")
            Return True
        End If
        Dim LinePositon As String
        Dim LineEnd As String
        For Each Pos As DataRow In tblPositionen.Rows
            ' Uses a non-short-circuit Or, so both conditions are evaluated on every row.
            If ((HKZ <> UtilString.NZ(Pos("HKZ"))) Or (UtilString.IsStringLeer(Pos("ArtikelNummer")))) Then
                GC_TexteSchreiben(Nummer, Pos("PosNrHW"))
            End If

            LinePositon = UtilString.NZ(Pos("Kennung"))


            ' 3-12 Postionsnumern Projekt oder Hersteller
            If (Not UtilString.IsStringLeer(Pos("PosNrHW"))) Then
                LinePositon = LinePositon & Format(UtilInt.NZ(Pos("PosNrHW")), "0000000000")
            Else
                LinePositon = LinePositon & UtilString.RepeatString(10, "0")
            End If


            ' 13-22 Positionsnummer der "Anderen"
            If (Not UtilString.IsStringLeer(Pos("PosNrGH"))) Then
                LinePositon = LinePositon & Format(UtilInt.NZ(Pos("PosNrGH")), "0000000000")
            Else
                LinePositon = LinePositon & UtilString.RepeatString(10, "0")
            End If

            ' 23-39 Artikelnummer
            If (Not UtilString.IsStringLeer(Pos("ArtikelNummer"))) Then
                ' The quantity is written in thousandths as an 11-digit number, e.g. 2.5 becomes
                ' 2500 and then 00000002500; rows without an article get 15 blanks in place of the
                ' article number.
                LinePositon = LinePositon & Format("{0, -15}", (Pos("ArtikelNummer").PadRight(15))) & Format(UtilDouble.NZ(Pos("Menge") * 1000), "00000000000")
            Else
                LinePositon = LinePositon & Format("{0, -15}", Space(15)) & Format(UtilDouble.NZ(Pos("Menge")) * 1000, "00000000000")
            End If


            ' These blanks skip the fields between the quantity and the bill-of-quantities number.
            ' With the two-character identifier implied by the position comments above, that
            ' number lands at positions 162 to 179.
            LinePositon = LinePositon & Space(113)

            If (Not UtilString.IsStringLeer(Pos("LeistungsverzeichnisNr"))) Then
                LinePositon = LinePositon & Format("{0, -18}", Pos("LeistungsverzeichnisNr").PadRight(18))
            Else
                LinePositon = LinePositon & Space(18)
            End If

            LineEnd = LinePositon & Space(100)
            LineEnd = UtilString.Left(LineEnd, 200)
            ' A row without a quantity writes no position line, although its text records may
            ' already have been written above.
            If (Not UtilDouble.NumLeer(Pos("Menge"))) Then [file].WriteLine(UtilString.WinToDos(LineEnd))

        Next
    End Function

    ''' <summary>
    ''' Writes the closing record and closes the shared writer, so it must be the last write for a
    ''' file. Without a Laum_END row it writes END followed by 197 blanks; otherwise it writes the
    ''' stored identifier and four 40-character text fields.
    ''' </summary>
    Private Function GC_EndSatzSchreiben(Nummer As String) As Boolean
        GC_EndSatzSchreiben = True

        Dim LineText As String
        Dim LineEnd As String

        Dim tblText As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM Laum_END WHERE kopfNummer='" & SqlWert(Nummer) & "'")
        If (tblText Is Nothing OrElse tblText.Rows.Count = 0) Then
            LineEnd = "END" & Space(197)
            [file].WriteLine(UtilString.WinToDos(LineEnd))
        Else
            Dim Kopf As DataRow = tblText.Rows(0)
            LineText = Kopf("Kennung")
            If (Not UtilString.IsStringLeer(Kopf("Text_1"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_1").PadRight(40)) Else LineText = LineText & Space(40)
            If (Not UtilString.IsStringLeer(Kopf("Text_2"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_2").PadRight(40)) Else LineText = LineText & Space(40)
            If (Not UtilString.IsStringLeer(Kopf("Text_3"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_3").PadRight(40)) Else LineText = LineText & Space(40)
            If (Not UtilString.IsStringLeer(Kopf("Text_4"))) Then LineText = LineText & Format("{0, -40}", Kopf("Text_4").PadRight(40)) Else LineText = LineText & Space(40)

            LineEnd = LineText & Space(100)
            LineEnd = UtilString.Left(LineEnd, 200)
            [file].WriteLine(UtilString.WinToDos(LineEnd))
        End If
        [file].Close()
    End Function


    ''' <summary>
    ''' Writes the complete file for one head and, unless NurErzeugen is set, opens the upload
    ''' dialog for it. An existing file name stored on the head is reused. Otherwise a new name is
    ''' drawn, either in Pfad (create only) or in the configured upload folder.
    ''' </summary>
    Private Function GC_OnlineSchreiben(Nummer As Integer, Pfad As String, NurErzeugen As Boolean)
        Try
            GC_OnlineSchreiben = True


            Dim Datei As String
            Dim tblKopf As DataTable = Vorgabewerte.SqlConnector.GetData("SELECT * FROM Laum_Kopf WHERE Nummer='" & Nummer & "'")
            ' Returns without a value when the head is missing; GC_Online_Anlegen's CBool then
            ' reads that as False.
            If (Not tblKopf Is Nothing AndAlso tblKopf.Rows.Count = 0) Then
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es konnten keine Daten gefunden werden", "", "OK")
                Exit Function
            End If
            Dim HKZ As String
            HKZ = tblKopf.Rows(0)("AnfrageAn")
            If (Not UtilString.IsStringLeer(tblKopf.Rows(0)("Dateiname"))) Then
                Datei = tblKopf.Rows(0)("Dateiname")
            Else
                If (NurErzeugen) Then
                    Datei = Online_DateiName(Pfad)
                Else
                    Datei = Online_DateiName(VorgabenVerwalten.globalVorgaben.UGLPfad_Upload)
                End If
            End If
            ' The address, position and end steps run only after the head step succeeded, because
            ' that step opens the writer they use.
            If (GC_KopfSatzSchreiben(Nummer, Datei)) Then
                GC_AdressSatzSchreiben(Nummer)
                GC_PositionenSchreiben(Nummer, HKZ)
                GC_EndSatzSchreiben(Nummer)
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Schnittstelle erzeugt - " & Datei, "Datei erzeugen", "OK")
                If (Not NurErzeugen) Then
                    Dim f As New UGL_Upload(Datei)
                    f.ShowDialog()
                End If
            Else
                GC_OnlineSchreiben = False
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Fehler - Schnittstelle nicht erzeugt - " & Datei, "Datei erzeugen", "OK")
            End If

        Catch ex As Exception
            GC_OnlineSchreiben = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Entry point. Characters 3 to 12 of the request number select the BestellKopf row, e.g.
    ''' XY1234567890 gives 1234567890, while the duplicate check uses the full request number. Any
    ''' exception ends in False without a message.
    ''' </summary>
    Function GC_Online_Anlegen() As Boolean
        Dim NeueNummer As String = ""
        Try


            Dim AnfrageNummerSQL As String = Mid(AnfrageNummer, 3, 10)
            Dim Bestellung_IstDa As Boolean = False


            If (SchonDa()) Then
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Die Anfragenummer ist bereits vorhanden - anlegen nicht möglich", "Schon da", "OK")
                Return False
            End If

            If (Not BestellPositionen Is Nothing AndAlso BestellPositionen.Rows.Count > 0) Then
                If (KopfAnlegen(AnfrageNummerSQL, NeueNummer)) Then
                    PositionenAnlegen(AnfrageNummerSQL, NeueNummer)
                End If
                ' The file step runs whether or not the head was created; SofortSenden decides
                ' between upload and create-only.
                Return CBool(GC_OnlineSchreiben(NeueNummer, Pfad, Not SofortSenden))
            Else
                EvrovanWpfMsgBox.Show(Nothing, Nothing, "Es wurden keine Positionen ausgewählt", "UGL erstellen nicht möglich", "OK")
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
