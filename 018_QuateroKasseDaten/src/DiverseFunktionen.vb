' Static helpers for the point-of-sale module. They recognise a special customer-card and ISBN
' prefix configuration, write data-protection text into receipt tables, and parse delivery-note
' article numbers. They also drive the customer display and cash drawer, and set paid or processed
' flags on invoice and delivery-note records in KleinteilKopf and KleinteilElemente. The three
' DisplayAnzeigen functions share the cached values MerkeDisplayText and MerkeDisplayBetrag, so
' unchanged content is not redrawn, and all display output goes through Display_Löschen and
' Display_Schreiben. Those two either write POS files or use the lazily created shared objDisp.
' The reversal helpers read the matching KassenVorgänge rows of one receipt and pass each row to a
' single-record helper.
Imports Vorgabewerte
Imports System.Data.SqlClient
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Belletra.POS.CashDrawer
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Belletra.POS
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Registry
Imports System.IO
Public Class DiverseFunktionen

    ''' <summary>
    ''' Returns True only when the text is non-empty, the special mode is switched on and the text
    ''' starts with the configured start number. The comparison uses exactly as many leading
    ''' characters as the start number has, so with start "99" the text "991234" matches and "919"
    ''' does not.
    ''' </summary>
    Public Shared Function Is_Telnoren_KundenKarte(strSuchFeld As String) As Boolean
        'Kundenspezifische Sonderfunktion
        If Not UtilString.IsStringLeer(strSuchFeld) Then
            If globalVorgaben.telnoren_aktiv Then
                If Left(strSuchFeld, Len(globalVorgaben.telnoren_StartKundenNr)) = globalVorgaben.telnoren_StartKundenNr Then
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' The configured prefixes are separated by semicolons, and the text matches if any entry
    ''' occurs anywhere in it, because InStr searches the whole string rather than only its start.
    ''' With "978;979" the text "9783161484100" returns True.
    ''' </summary>
    Public Shared Function Is_Telnoren_Präfix(strSuchFeld As String) As Boolean
        'Kundenspezifische Sonderfunktion
        Dim parts = New Collection()
        If Not UtilString.IsStringLeer(globalVorgaben.telnoren_ISBNPräfix) Then
            Dim ArrTest As String()
            Dim strTest As String
            ArrTest = (globalVorgaben.telnoren_ISBNPräfix).Split(";")
            For Each strTest In ArrTest
                If (InStr(strSuchFeld, strTest) <> 0) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' The target table is chosen by a case-insensitive name comparison. Only the data-protection
    ''' text goes in as a parameter, limited to NVarChar(150), while the key values are written into
    ''' the SQL text. Kassenbelege ignores LfdNr, Kassenvorgänge filters on LfdNummer and
    ''' KassenZahlungen filters on LfdNr. Any exception is shown in a message box and gives False.
    ''' </summary>
    Public Shared Function DSGVO_FeldInTabelle_Schreiben(Tabelle As String, KassenNr As Integer, BelegNr As Integer, LfdNr As Integer, DSGVO_Feld As String) As Boolean
        Try
            Dim par = New SqlParameter("@Dsgvo", SqlDbType.NVarChar, 150)
            par.Value = DSGVO_Feld
            Dim LSqlCom = New SqlCommand()
            ' 3600 seconds, so a single update may run for up to one hour before timing out.
            LSqlCom.CommandTimeout = 3600
            LSqlCom.Connection = SqlConnector.GetSqlCon()
            LSqlCom.CommandType = CommandType.Text

            LSqlCom.Parameters.Add(par)
            If Tabelle.ToUpper() = "Kassenbelege".ToUpper() Then
                LSqlCom.CommandText = "Update KassenBelege SET Dsgvo_daten=@Dsgvo " &
                                  "WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr

            ElseIf Tabelle.ToUpper() = "Kassenvorgänge".ToUpper() Then
                LSqlCom.CommandText = "Update KassenVorgänge SET Dsgvo_daten=@Dsgvo " &
                                  "WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr & " AND LfdNummer=" & LfdNr

            ElseIf Tabelle.ToUpper() = "KassenZahlungen".ToUpper() Then
                LSqlCom.CommandText = "Update KassenZahlungen SET Dsgvo_daten=@Dsgvo " &
                                 "WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr & " AND LfdNr=" & LfdNr
            Else
                MsgBox("Tabelle nicht bekannt bei DSGVO FELD schreiben")
            End If

            LSqlCom.ExecuteNonQuery()
            LSqlCom = Nothing
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Expects "LS", one separator character, the process number, "_", then the line number. For
    ''' "LS_1234_5", InStr from position 4 finds "_" at 8, so L1 = 4, VN = Substring(3, 4) = "1234"
    ''' and LN = Substring(8, 1) = "5". Without the "LS" start or a second underscore the ByRef
    ''' values stay unchanged. Non-numeric parts make CInt throw.
    ''' </summary>
    Public Shared Sub ParseLieferscheinDaten(st As String, ByRef VorgangNummer_int As Integer, ByRef VorgangNummer_str As String, ByRef LaufendeNummer As Integer)

        If UtilString.Left(st, 2) = "LS" Then
            Dim P As Integer
            ' The search begins at 1-based position 4, the first digit of the number, so the
            ' separator right after "LS" is not found.
            P = InStr(4, st, "_")
            If P > 0 Then
                Dim L1 As Integer
                L1 = P - 4
                Dim VN As String
                Dim LN As String
                VN = st.Substring(3, L1)
                LN = st.Substring(4 + L1, st.Length - (4 + L1))
                VorgangNummer_int = CInt(VN)
                VorgangNummer_str = VN
                LaufendeNummer = CInt(LN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Created on first use by Display_Schreiben or Display_Löschen and then reused for all later
    ''' display output.
    ''' </summary>
    Public Shared Property objDisp As DisplayLowLevel


    ''' <summary>
    ''' Returns the negation of Artikel.Rabattierbar. A missing article or a null value becomes
    ''' False through NZ, so the result is True in that case.
    ''' </summary>
    Public Shared Function IstRabattierbar(ArtikelID As Integer) As Boolean
        Dim retval = False
        retval = Not UtilBool.NZ(SqlConnector.DLookUp("Rabattierbar", "Artikel", "ArtikelIdent=" & ArtikelID), False)
        Return retval
    End Function

    Public Shared Function AdminPasswortOK() As Boolean
        Dim retval = True
        ' The stored value is passed through Adr_Verschluesseln before comparing. Because that
        ' transform undoes itself, this recovers the plain text of what was stored with it. An
        ' empty stored value skips the prompt and allows access.
        Dim Passwort = UtilString.NZ(Adr_Verschluesseln(SqlConnector.DLookUp("SozialversicherungsNr", "Adressen", "Nummer=1 ANd Gruppe=4")), "")
        If UtilString.IsStringLeer(Passwort) Then
            Return True
        End If
        Dim eingabe As String = EvrovanEingabeBox.ShowPasswordEingabe("Passwort", "Admin Passwort erforderlich", "")
        Return Passwort = eingabe
    End Function

    ''' <summary>
    ''' XORs each character code with 255, for example "A" (65) becomes code 190. Applying it twice
    ''' returns the original text. Empty or null input returns "".
    ''' </summary>
    Public Shared Function Adr_Verschluesseln(Passwort As String) As String
        If UtilString.IsStringLeer(Passwort) Then Return ""
        Dim VerschlStr As String = ""
        Dim i As Integer
        For i = 1 To Len(Passwort)
            VerschlStr = VerschlStr & Chr(Asc(Mid(Passwort, i, 1)) Xor 255)
        Next i
        Adr_Verschluesseln = VerschlStr
    End Function

    Public Shared Function GutscheinAufKundenKontoBuchen(AdrNummer As Integer, AdrGruppe As Integer, Betrag As Double) As Boolean

        Try
            Dim WpfAccesszugriff = New EvrovanWpfAccessAufruf()
            ' Calls the named routine with a where-clause on Nummer and Gruppe and the amount,
            ' followed by 28 copies of the same marker string. A null result counts as False, and
            ' an exception is shown and also gives False.
            Dim Res = UtilBool.NZ(WpfAccesszugriff.RunFunctionWithArgs("KundenKontoGutschriftenErzeugen", "Nummer=" & UtilInt.NZ(AdrNummer, 0) & " AND Gruppe=" & UtilInt.NZ(AdrGruppe, 0), UtilDouble.NZ(Betrag, 0),
                                                                      "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚",
                                                                      "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚"), False)
            Return Res
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Holds the key of the last displayed content for all three DisplayAnzeigen functions. The
    ''' "G:" and "Z" prefixes keep the keys of the payment and change screens apart from plain text.
    ''' A repeat of the same key returns False without redrawing.
    ''' </summary>
    Private Shared MerkeDisplayText As String = ""
    Private Shared MerkeDisplayBetrag As Double = 0
    ''' <summary>
    ''' The key joins both amounts as text, for example 50 and 12.5 give "G:5012.5". The function
    ''' returns True when no display is configured (DisplayTyp 0 or less) or after drawing, and
    ''' False when the content is unchanged or an error occurred.
    ''' </summary>
    Public Shared Function DisplayAnzeigen_Gegeben(KundeBetrag As Double, RueckBetrag As Double) As Boolean

        Try
            If globalVorgaben.DisplayTyp <= 0 Then
                Return True
            End If
            If MerkeDisplayText <> UtilString.NZ("G:" & KundeBetrag.ToString & RueckBetrag.ToString) Then
                MerkeDisplayText = UtilString.NZ("G:" & KundeBetrag.ToString & RueckBetrag.ToString)
            Else
                Return False
            End If
            DiverseFunktionen.Display_Löschen()
            Dim StrTest
            StrTest = Format(KundeBetrag, "standard")
            ' "standard" formatting gives thousands separators and two decimals. Left-padding to 8
            ' characters right-aligns the amount, so "12,50" gets three spaces. Text longer than 8
            ' characters makes Space raise an error, which the Catch turns into False.
            StrTest = Space(8 - Len(StrTest)) & StrTest
            DiverseFunktionen.Display_Schreiben("Gegeben " & StrTest & " " & GlobalVar.HausWährung)

            DiverseFunktionen.Display_Schreiben(vbCrLf)

            StrTest = Format(RueckBetrag, "standard")
            ' Pads to 9 because "Zurück " is one character shorter than "Gegeben ", so both lines
            ' come out 16 characters before the currency.
            StrTest = Space(9 - Len(StrTest)) & StrTest
            DiverseFunktionen.Display_Schreiben("Zurück " & StrTest & " " & GlobalVar.HausWährung)
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function

    Public Shared Function DisplayAnzeigen_Zahlung(ZahlungsBetrag As Double) As Boolean

        Try
            If globalVorgaben.DisplayTyp <= 0 Then
                Return True
            End If
            ' Only the amount forms the key. This function does not touch MerkeDisplayBetrag.
            If MerkeDisplayText <> UtilString.NZ("Z" & ZahlungsBetrag.ToString) Then
                MerkeDisplayText = UtilString.NZ("Z" & ZahlungsBetrag.ToString)
            Else
                Return False
            End If
            DiverseFunktionen.Display_Löschen()
            Dim StrTest
            StrTest = Format(ZahlungsBetrag, "standard")
            StrTest = Space(8 - Len(StrTest)) & StrTest
            DiverseFunktionen.Display_Schreiben("Zahlungsbetrag")
            DiverseFunktionen.Display_Schreiben(vbCrLf)
            DiverseFunktionen.Display_Schreiben(StrTest & " " & GlobalVar.HausWährung)
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function

    Public Shared Function DisplayAnzeigen(ByVal Zeile1 As String, ByVal Betrag As Double) As Boolean

        Try
            If globalVorgaben.DisplayTyp <= 0 Then
                Return True
            End If
            ' Redraws when either the text or the amount differs from the last call. The first
            ' line is cut to 20 characters below.
            If MerkeDisplayText <> UtilString.NZ(Zeile1) OrElse MerkeDisplayBetrag <> UtilDouble.NZ(Betrag) Then
                MerkeDisplayText = UtilString.NZ(Zeile1)
                MerkeDisplayBetrag = Betrag
            Else
                Return False
            End If
            DiverseFunktionen.Display_Löschen()
            DiverseFunktionen.Display_Schreiben(UtilString.Left(Zeile1, 20))
            DiverseFunktionen.Display_Schreiben(vbCrLf)
            Dim StrTest
            StrTest = Format(Betrag, "standard")
            StrTest = Space(8 - Len(StrTest)) & StrTest
            DiverseFunktionen.Display_Schreiben("Betrag: " & StrTest & " " & GlobalVar.HausWährung)
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Renumbers the lines of one receipt to 1..n while keeping their order. Adding 1000 first
    ''' moves every existing number out of the way, so writing the new small numbers one row at a
    ''' time cannot hit a row that is still waiting, as long as the receipt has fewer than 1000
    ''' lines. Example: 2, 5, 9 become 1002, 1005, 1009 and then 1, 2, 3.
    ''' </summary>
    Public Shared Sub NeuPositionieren(ByVal KassenNr As Integer, ByVal BelegNr As Integer)

        Try
            'Erst mal die Laufenden Nummer Verschieben
            SqlConnector.RunSql("UPDATE KassenVorgänge SET LfdNummer=isnull(LfdNummer,0) + 1000 " &
            "WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr)
            Dim TblTemp As DataTable = SqlConnector.GetData("Select LfdNummer " &
            "From KassenVorgänge WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr & " Order BY LfdNummer")
            If Not TblTemp Is Nothing Then
                If TblTemp.Rows.Count > 0 Then
                    Dim LfdNummer As Integer
                    LfdNummer = 1
                    For Each row As DataRow In TblTemp.Rows
                        ' Each row is found by its shifted number read in the ordered select, and
                        ' receives the next number in sequence.
                        SqlConnector.RunSql("UPDATE KassenVorgänge Set LfdNummer=" & LfdNummer & " WHERE KassenNr=" &
                        KassenNr & " And BelegNr=" & BelegNr & " And LfdNummer=" & row("LfdNummer"))
                        LfdNummer = LfdNummer + 1
                    Next

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The customer whose customer card (Adressen.KundenKartenNr) has this number. Without one the
    ''' ByRef values stay as they are.
    ''' </summary>
    Public Shared Sub AdresseSuchenÜberKartenNummer(ByVal KartenNummer As String, ByRef AdrNummer As Integer, ByRef AdrGruppe As Short, ByRef SuchName As String, ByRef Name1 As String)
        ' Only customer addresses (Gruppe 1) are searched. If several share the card number, the
        ' first returned row wins.
        Dim cmd As New SqlCommand("SELECT Nummer, Gruppe, Suchname, Name1 FROM Adressen WHERE KundenKartenNr = @Karte AND Gruppe = 1")
        cmd.Parameters.AddWithValue("@Karte", KartenNummer)
        Dim tbl = SqlConnector.GetData(cmd)
        If tbl IsNot Nothing AndAlso tbl.Rows.Count > 0 Then
            AdrNummer = UtilInt.NZ(tbl.Rows(0).Item("Nummer"), 0)
            AdrGruppe = CShort(UtilInt.NZ(tbl.Rows(0).Item("Gruppe"), 0))
            SuchName = UtilString.NZ(tbl.Rows(0).Item("Suchname"), "")
            Name1 = UtilString.NZ(tbl.Rows(0).Item("Name1"), "")
        End If
    End Sub

    Public Shared Sub AdresseSuchenÜber_TELNORENNummer(ByVal KartenCode As String, ByRef AdrNummer As Integer, ByRef AdrGruppe As Short, ByRef SuchName As String, ByRef Name1 As String)

        'Kundenspezifische Sonderfunktion
        AdrGruppe = 1
        ' The configured start number is cut off and the rest becomes the address number by
        ' implicit conversion. With start "99", the code "994711" gives 4711. AdrGruppe is already
        ' 1 and AdrNummer already holds the parsed value even when no address is found. A
        ' non-numeric rest throws.
        AdrNummer = KartenCode.Substring(Len(globalVorgaben.telnoren_StartKundenNr))
        Dim tbl = SqlConnector.GetData("Select Nummer,Gruppe,Suchname,Name1 From Adressen WHERE Nummer=" & AdrNummer & " AND Gruppe=" & AdrGruppe)
        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            AdrNummer = UtilInt.NZ(tbl.Rows(0).Item("Nummer"), 0)
            AdrGruppe = CShort(UtilInt.NZ(tbl.Rows(0).Item("Gruppe"), 0))
            SuchName = UtilString.NZ(tbl.Rows(0).Item("Suchname"), "")
            Name1 = UtilString.NZ(tbl.Rows(0).Item("Name1"), "")
        Else
            MsgBox("Kunde nicht gefunden")
        End If

    End Sub

    ''' <summary>
    ''' Gibt die aktuelle Prog_ID zurück
    ''' </summary>
    ''' <returns>prog_id</returns>
    ''' <remarks></remarks>
    Public Shared Function GetProgId() As String
        ' Each call reads from a new Globals instance. An empty ProgID is reported in a message
        ' box but still returned.
        Dim objGlobals = New Globals()
        Dim ProgID As String = objGlobals.ProgID

        If (UtilString.IsStringLeer(ProgID)) Then
            MsgBox("ProgID ist leer")
        End If
        Return ProgID
    End Function

    ''' <summary>
    ''' Übersetzt die Vergleichsoperatoreneum nach Mathoperator
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetMathOperatorFromOperatoreneNum(e As eVergleichsOperatoren) As String
        ' "zwischen" returns the word itself rather than an operator symbol. undefiniert and any
        ' unlisted value return an empty string.
        Select Case e
            Case eVergleichsOperatoren.gleich
                Return "="
            Case eVergleichsOperatoren.größer
                Return ">"
            Case eVergleichsOperatoren.größer_gleich
                Return ">="
            Case eVergleichsOperatoren.kleiner
                Return "<"
            Case eVergleichsOperatoren.kleiner_gleich
                Return "<="
            Case eVergleichsOperatoren.undefiniert
                Return ""
            Case eVergleichsOperatoren.ungleich
                Return "<>"
            Case eVergleichsOperatoren.zwischen
                Return "zwischen"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' DisplayTyp 100 sends the text to a POS file. Any other type writes to the serial display on
    ''' the configured port with its colons removed, so "COM1:" becomes "COM1". The result is True,
    ''' or False after any exception, returned without a declared type.
    ''' </summary>
    Public Shared Function Display_Schreiben(ByVal AnzeigeText As String, Optional stdTextMode As Boolean = False)
        Try
            If globalVorgaben.DisplayTyp.Equals(100) Then
                POS_Datei_schreiben(AnzeigeText)
            Else
                If objDisp Is Nothing Then
                    objDisp = New DisplayLowLevel(globalVorgaben.DisplayAn.Replace(":", ""), CType(globalVorgaben.DisplayTyp, SerialPortClient.KassenDisplayConfig), "")
                End If
                objDisp.Schreibe(AnzeigeText, stdTextMode, globalVorgaben.DisplayWaitMilliseconds)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function Display_Löschen()
        Try
            If globalVorgaben.DisplayTyp.Equals(100) Then
                ' In file mode, clearing is sent as the command text "loeschen" instead of a
                ' device call.
                POS_Datei_schreiben("loeschen")
            Else
                If objDisp Is Nothing Then
                    objDisp = New DisplayLowLevel(globalVorgaben.DisplayAn.Replace(":", ""), CType(globalVorgaben.DisplayTyp, SerialPortClient.KassenDisplayConfig), "")
                End If
                objDisp.Löschen()
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Two independent steps can both fire. First a printer release path, which takes precedence,
    ''' or else a batch call. Then, if SchubladeAn is set, either a POS file command (value "POS")
    ''' or a port opening. The password is always passed empty and any error is shown in a message
    ''' box.
    ''' </summary>
    Public Shared Sub KassenSchubladeÖffnen()
        Debug.Print("KassenSchublade auf")
        Dim Passwort As String = ""
        Try
            If Not UtilString.IsStringLeer(globalVorgaben.KasseschubladeFreigabePfad) Then
                OpenCashDrawerViaPrinter(globalVorgaben.KasseschubladeFreigabePfad, Passwort, CashOpenReason.Unknown)
            ElseIf Not UtilString.IsStringLeer(globalVorgaben.KasseÖffnenAufruf) Then
                OpenCashDrawerViaBatch(globalVorgaben.KasseÖffnenAufruf, Passwort, CashOpenReason.Unknown)
            End If

            If Not UtilString.IsStringLeer(globalVorgaben.SchubladeAn) Then
                Dim increasedBufferSize As Boolean = False
                If globalVorgaben.SchubladeAn = "POS" Then
                    DiverseFunktionen.POS_Datei_schreiben("SESAM OEFFNE DICH")
                Else
                    OpenCashDrawer(globalVorgaben.SchubladeAn.Replace(":", ""), Passwort, CashOpenReason.Unknown)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Public Shared Sub POS_Datei_schreiben(ByVal Text As String)

        Dim POS_Datei As String = ""
        ' Blank or whitespace-only text writes no file.
        If Len(Trim(Text)) = 0 Then
            Exit Sub
        End If
        ' The name is GlobalVar.Kasse_DisplayAn, then "POS_", then a timestamp down to
        ' milliseconds in the form yyyyMMddhhmmssfff, then ".txt". The prefix is used as given, so
        ' it must already end with whatever separator the path needs.
        POS_Datei = GlobalVar.Kasse_DisplayAn & "POS_" & Now.ToString("yyyyMMddhhmmssfff") & ".txt"

        If System.IO.File.Exists(POS_Datei) Then
            ' On a name clash, ".txt" (4 characters) is removed and "-" plus a random number from
            ' 1 to 10 is appended. Write errors are swallowed.
            POS_Datei = Left(POS_Datei, Len(POS_Datei) - 4) & "-" & Int(10 * Rnd() + 1) & ".txt"
        End If

        Try
            clsPosWriter.WritePOSFile(POS_Datei, Text)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Without partial payment the invoice head is marked paid, with a note holding the date,
    ''' register and receipt number. A partial payment with more than 0.02 left records a
    ''' KT_Zahlungen entry and asks the user. Cancel or Yes leaves the invoice unpaid and No marks
    ''' it paid, both noted with "TZ". Any other result leaves the flag unchanged. A remainder of
    ''' 0.02 or less counts as fully paid. A non-numeric VorgangNr makes CInt throw.
    ''' </summary>
    Public Shared Sub RechnungAufÜbernommenSetzen(ByVal VorgangNr As String, ByVal KassenNr As Integer, ByVal BelegNr As Integer, ByVal TeilZahlung As Boolean, ByVal RechnungsBetrag As Double, ByVal Restbetrag As Double)

        Dim TestDb = False
        If Not TeilZahlung Then
            SqlConnector.RunSql("UPDATE KleinteilKopf SET Bezahlt = 1, Wie_Bezahlt='" & Now.ToShortDateString & " Kasse: " & KassenNr & " Beleg " & BelegNr & "'  WHERE Nummer=" & CInt(VorgangNr))
        Else
            'Bei Teilzahlung Rechnungsposten nicht abschliessen ohne Rückfrage

            If Restbetrag > 0.02 Then
                KT_Zahlung_Einfügen(VorgangNr, Restbetrag, BelegNr)

                Dim Lret = EvrovanWpfMsgBox.Show("KasseDiverses", "Rechnunt Teilzahlung", "Es wurde nur ein Teil der Rechnung beglichen. Diese Zahlung wird im Rechnungsvorgang vermerkt." & vbNewLine &
                                             "Sollte das die letzte Teilzahlung sein, makieren Sie bitte die Rechnung als bezahlt." & vbNewLine &
                                             "Rechnung: " & RechnungsBetrag & "€ Zahlung: " & Restbetrag & "€",
                                             "Rechnung Teilzahlung", "Nicht als bezahlt markieren", "als bezahlt markieren", "", Nothing, Nothing)

                If Lret = System.Windows.MessageBoxResult.Cancel OrElse Lret = System.Windows.MessageBoxResult.Yes Then
                    SqlConnector.RunSql("UPDATE KleinteilKopf SET Bezahlt = 0, Wie_Bezahlt='" & Now.ToShortDateString & " TZ Kasse: " & KassenNr & " Beleg " & BelegNr & "'  WHERE Nummer=" & CInt(VorgangNr))

                ElseIf Lret = System.Windows.MessageBoxResult.No Then
                    SqlConnector.RunSql("UPDATE KleinteilKopf SET Bezahlt = 1, Wie_Bezahlt='" & Now.ToShortDateString & " TZ Kasse: " & KassenNr & " Beleg " & BelegNr & "'  WHERE Nummer=" & CInt(VorgangNr))
                End If
            Else
                SqlConnector.RunSql("UPDATE KleinteilKopf SET Bezahlt = 1, Wie_Bezahlt='" & Now.ToShortDateString & " Kasse: " & KassenNr & " Beleg " & BelegNr & "'  WHERE Nummer=" & CInt(VorgangNr))
            End If
        End If

    End Sub

    ''' <summary>
    ''' The next line number is the highest existing LaufendeNummer for this head plus 1, or 1 when
    ''' there is none, so existing 1 and 2 give 3. VorgangNr is a string assigned to an Int
    ''' parameter and is converted when the command runs.
    ''' </summary>
    Private Shared Sub KT_Zahlung_Einfügen(ByVal VorgangNr As String, ByVal ZahlBetrag As Double, ByVal BelegNr As Long)

        Dim Lfd As Integer
        Dim TestDb As Boolean = True
        Dim LSqlCom As SqlCommand
        LSqlCom = SqlConnector.CreateSqlCommand
        LSqlCom.CommandText = "INSERT INTO KT_Zahlungen (Kopfnummer, LaufendeNummer, Datum, " &
                            "Betrag, Bemerkung) " &
                            "VALUES(@KopfNummer, @LfdNr, @Datum, " &
                            "@Betrag, @Bemerkung) "
        LSqlCom.Parameters.Add("@KopfNummer", SqlDbType.Int).Value = VorgangNr
        Lfd = UtilInt.NZ(SqlConnector.DMax("LaufendeNummer", "KT_Zahlungen", "Kopfnummer=" & CInt(VorgangNr)), 0)
        Lfd = Lfd + 1
        LSqlCom.Parameters.Add("@LfdNr", SqlDbType.Int).Value = Lfd
        LSqlCom.Parameters.Add("@Datum", SqlDbType.DateTime).Value = Now
        LSqlCom.Parameters.Add("@Betrag", SqlDbType.Float).Value = ZahlBetrag
        LSqlCom.Parameters.Add("@Bemerkung", SqlDbType.NVarChar, 50).Value = ("Teilzahlung in Kasse - BelegNr:" & BelegNr)
        LSqlCom.ExecuteNonQuery()
    End Sub



    Public Shared Sub RechnungAufNichtÜbernommenSetzen(ByVal VorgangNr As String)

        Dim TestDb As Boolean = False
        ' Resets the paid flag and clears the payment note set by RechnungAufÜbernommenSetzen.
        Vorgabewerte.SqlConnector.RunSql("UPDATE KleinteilKopf SET Bezahlt = 0, Wie_Bezahlt='' WHERE Nummer=" & CInt(VorgangNr))
    End Sub

    Public Shared Sub AnzahlungRückgäng(ByVal ReservierungsNummer As String, Optional ByVal Bemerkung As String = "Storno")

        ' Marks every credit row with this reservation number as done and stores the note. A null
        ' value for either argument is sent as an empty string.
        Dim LSqlCom As SqlCommand = SqlConnector.CreateSqlCommand
        LSqlCom.CommandText = "Update Kasse_Gutschriften SET " &
                            "Erledigt=1, Bemerkung=@Bemerkung WHERE  ReservierungsNummer=@ReservierungsNummer"
        LSqlCom.Parameters.AddWithValue("@Bemerkung", If(Bemerkung, ""))
        LSqlCom.Parameters.AddWithValue("@ReservierungsNummer", If(ReservierungsNummer, ""))
        LSqlCom.ExecuteNonQuery()
    End Sub


    Public Shared Sub AnzahlungRückgäng_Beleg(ByVal KassenNr As Integer, ByVal BelegNr As Integer)
        'Alle Anzahlungsgutscheine auf Erledigt setzen
        If KassenNr <> 0 AndAlso BelegNr <> 0 Then
            ' Vorgangsart is compared with the text form of the enum value.
            Dim vorgänge = SqlConnector.GetData("Select ArtikelNummer From KassenVorgänge WHERE KassenNr=" & KassenNr & " And BelegNr=" & BelegNr & " And Vorgangsart='" & clsDaten_Vorgänge.eVorgangsArt.Anzahlung & "'")

            For Each row As DataRow In vorgänge.Rows
                DiverseFunktionen.AnzahlungRückgäng(row("ArtikelNummer"), "Storno")
            Next

        End If

    End Sub

    Public Shared Sub LieferscheinAufNichtÜbernommenSetzen(ByVal KassenNr As Integer, ByVal BelegNr As Integer)
        'Erstellt in der Annahme, dass die Zuordnung der Lieferscheine zum Beleg/Vorgang funktioniert, was irgendwie nicht der Fall ist.
        '2017/05
        If KassenNr <> 0 AndAlso BelegNr <> 0 Then
            Dim vorgänge = SqlConnector.GetData("Select ArtikelNummer From KassenVorgänge WHERE KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr & " And Vorgangsart='" & clsDaten_Vorgänge.eVorgangsArt.Lieferschein & "'")

            Dim LieferScheinNr As Integer = 0
            Dim LieferscheinVorgangNr As String = ""
            Dim LaufendeNummer As Integer = 0
            For Each row As DataRow In vorgänge.Rows
                ' Article numbers starting with "LS_" carry both the process number and a line
                ' number, which are parsed out. Any other value is taken whole as the process
                ' number.
                If UtilString.Left(row("ArtikelNummer"), 3) = "LS_" Then
                    DiverseFunktionen.ParseLieferscheinDaten(row("ArtikelNummer"), LieferScheinNr, LieferscheinVorgangNr, LaufendeNummer)
                Else
                    LieferscheinVorgangNr = row("ArtikelNummer")
                End If

                ' Resolves to the String overload below, which reopens that delivery note.
                DiverseFunktionen.LieferscheinAufNichtÜbernommenSetzen(LieferscheinVorgangNr, LaufendeNummer)
            Next

        End If

    End Sub
    ''' <summary>
    ''' LaufendeNummer ist optional, wenn Sie angegeben ist, wird nur diese Position auf nicht verarbeitet gesetzt.
    ''' Dies wird aktuell bei der Teilverbuchung aus Kasse verwendet.
    ''' </summary>
    ''' <param name="VorgangNr"></param>
    ''' <param name="LaufendeNummer"></param>
    ''' <remarks></remarks>
    Public Shared Sub LieferscheinAufNichtÜbernommenSetzen(ByVal VorgangNr As String, Optional ByVal LaufendeNummer As Integer = 0)

        Dim TestDb As Boolean = False
        ' Reopens the head by clearing both Abgeschlossen and Bezahlt before the lines are reset.
        Vorgabewerte.SqlConnector.RunSql("UPDATE KleinteilKopf SET Abgeschlossen=0, Bezahlt = 0 WHERE Nummer=" & CInt(VorgangNr))
        If globalVorgaben.Lieferschein_MitPositionswahl Then
            ' With position selection, only lines marked Kopieren plus the one given line are
            ' reset. With the default LaufendeNummer 0, only lines numbered 0 are added. Without
            ' position selection, every line of the head is reset.
            Vorgabewerte.SqlConnector.RunSql("UPDATE KleinteilElemente SET Verarbeitet=0  WHERE (Kopieren<>0 OR LaufendeNummer=" & LaufendeNummer & ") AND KopfNummer=" & CInt(VorgangNr))
        Else
            Vorgabewerte.SqlConnector.RunSql("UPDATE KleinteilElemente SET Verarbeitet=0  WHERE KopfNummer=" & CInt(VorgangNr))
        End If

    End Sub

    ''' <summary>
    ''' Does nothing in server mode. Otherwise it parses the command-line arguments and sets a
    ''' default registry company name when none was given, which must happen before Init. After
    ''' Init, the current user ID is copied into ZugriffRecht.
    ''' </summary>
    Public Shared Sub ProgInit()

        If (App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.Server) Then
            Return
        End If
        Dim objProgInit As New ProgInit(Environment.GetCommandLineArgs())
        System.Windows.Forms.Application.EnableVisualStyles()
        If objProgInit.RegistryFirma Is Nothing Then
            objProgInit.RegistryFirma = "dordeRel-Buch"
            RegistryStr.RegistryFirma = "dordeRel-Buch"
        End If
        objProgInit.Init()
        ZugriffRecht.CurrentUserId = objProgInit.CurrentUserID
    End Sub

End Class
