' Fills a report receiver's print fields for one detail row per call, taking row intCurLineDetails
' of DetailDaten's first table and choosing the output from its ControlString and Zeilentyp
' columns. State kept across calls (ÜberträgeDrucken, blnMWSTAusgegeben, dblLaufendeSumme,
' dblGesamtSumme) makes row order matter: a {Übertrag…} row changes every later row, and the call
' for index 0 passes the opening texts and resets the VAT flag. When DetailEOF reports the end,
' the same call appends closing text, payment text, contract text, an optional extra closing row
' and a signature image. Option Compare Text makes every =, Left test and default InStr
' case-insensitive.
Option Compare Text

Imports System.Runtime.InteropServices.Marshal
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports System.Data.DataTableExtensions
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis

Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider
    Implements IVorgangBuchungsdaten

#Region "Member"

    ''' <summary>
    ''' In design mode only placeholder values are set and the method returns, so no totals or flags
    ''' change. Otherwise one row is printed, or only state is changed, and the closing block runs
    ''' once DetailEOF is true. Because of Option Compare Text, "{ÜbertragJa}" and "{übertragja}"
    ''' are handled the same.
    ''' </summary>
    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, _
                                       ByVal DesignModus As Boolean)
        ' Scratch string reused for several things: an image path, then the contents of a text
        ' file, then a built description for RA_ZWSUMMEEND and RA_MWST rows.
        Dim strDateinameUnterschriftBild As String = ""

        DatenEmpfänger.SetField("Datenquelle", 0)
        ' The layout designer needs the fields to exist with neutral values. Listenpreis and
        ' PosBemerkung are set again after the generic empty values so the blank form can use
        ' them.
        If DesignModus Then
            DatenEmpfänger.SetField("quatero.DetailDatensatzNr", 0)
            DruckfelderLeerSetzen(DatenEmpfänger)
            DesignData.GetFelderFürDesignmodus(DatenEmpfänger)
            'hier brauchen wir die noch für das blankett
            DatenEmpfänger.SetField("Listenpreis", 0)
            DatenEmpfänger.SetField("PosBemerkung", "")
            Return
        End If

        ' The index of the current detail row is passed to the layout, so the report can see which
        ' row it is on.
        DatenEmpfänger.SetField("quatero.DetailDatensatzNr", intCurLineDetails)
        '--- bei der ersten Detailzeile muss der Vortext ausgegeben werden
        '    denn für die Detaildaten wird neu aufgesetzt
        If intCurLineDetails = 0 Then
            ' Opening texts are passed only with the first detail row. The VAT flag is also reset
            ' here, so a closing subtotal in a new print run starts out as net until an RA_MWST
            ' row is seen again.
            VortexteÜbergeben(DatenEmpfänger, DesignModus)
            blnMWSTAusgegeben = False
        End If

        ' When the index is already past the last row, no row is printed and only the closing
        ' block at the end can run.
        If intCurLineDetails < DetailDaten.Tables(0).Rows.Count Then
            objRow = DetailDaten.Tables(0).Rows(intCurLineDetails)
            'keine LL_Funktion verwenden
            Try
                ' Reading a column that this report's data does not have throws, and the catch
                ' then sets 0, so reports without a list price still print.
                DatenEmpfänger.SetField("Listenpreis", objRow.Item("Listenpreis"))
            Catch objerror As Exception
                'wenn es in diesem Report keine Listenpreisdefinition gibt, einfach mit DBnull
                ' weitermachen
                DatenEmpfänger.SetField("Listenpreis", 0)
            End Try
            Try
                ' Same fallback as above: if the remark column is missing, the field is set to an
                ' empty string.
                DatenEmpfänger.SetField("PosBemerkung", objRow.Item("PosBemerkung").ToString)

            Catch objerror As Exception
                'wenn es in diesem Report keine Bemerkungdefinition gibt, einfach mit DBnull
                ' weitermachen
                DatenEmpfänger.SetField("PosBemerkung", "")
            End Try

            ' An EndOfPrint row prints nothing itself, but control still reaches the DetailEOF
            ' check below.
            If objRow.Item("ControlString").ToString <> "EndOfPrint" Then
                ' Rows starting with "{Übertrag" are switches, not printable lines.
                ' ÜberträgeDrucken becomes True only for exactly "{ÜbertragJa}", so any other
                ' suffix turns transfers off. The flag stays in force for every later row until
                ' the next such switch.
                If Left(objRow.Item("ControlString").ToString, 9) = "{Übertrag" Then
                    'roh der Transport/Übertragschalter muss beim betreffenden Satz des Transports gesetzt werden
                    'denn dort wird er oft nicht zur Wirkung kommen
                    'bei Paketposition muss er allerdings doch bei der 1. Paketposition gesetzt werden
                    ÜberträgeDrucken = objRow.Item("ControlString") = "{ÜbertragJa}"
                    ' Exit Sub also skips the closing block. A switch row therefore never prints
                    ' closing texts, even when it is the last row.
                    Exit Sub
                Else
                    ' Whether the current row belongs to a package is kept in a field, so it is
                    ' still available after this call.
                    m_blnInPaket = objRow.Item("ispaketpos")
                    If ÜberträgeDrucken Then
                        DatenEmpfänger.SetField("ÜbertragDrucken", "JA")
                    Else
                        DatenEmpfänger.SetField("ÜbertragDrucken", "NEIN")
                    End If
                    DatenEmpfänger.SetField("quatero.ControlString", objRow.Item("ControlString").ToString)
                    DatenEmpfänger.SetField("PaketPosition", IIf(objRow.Item("IsPaketPos"), True, False))
                    DatenEmpfänger.SetField("UnterPosition", IIf(objRow.Item("IsUnterPos"), True, False))
                    DatenEmpfänger.SetField("AnzahlLohnMinEinzel", NotDBNull(objRow.Item("LohnMinEinzel"), 0.0#))
                    DatenEmpfänger.SetField("AnzahlLohnMinGesamt", NotDBNull(objRow.Item("LohnMinGesamt"), 0.0#))
                    DatenEmpfänger.SetField("BestellNummer", objRow.Item("BestellNummer").ToString)
                    DatenEmpfänger.SetField("ArtikelNummer", objRow.Item("ArtikelNummer").ToString)
                    DatenEmpfänger.SetField("Einheit", objRow.Item("Einheit").ToString)

                    ' Transfer lines are suppressed once the final amount has been printed or
                    ' while transfers are off. When printing as a blank form, they are also
                    ' suppressed while the grand total is still 0. Example: the first priced row
                    ' of a blank form leaves dblGesamtSumme at 0, so the value is "Ja".
                    If m_blnEndbetragAusgegeben Or (Not ÜberträgeDrucken) Then
                        DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Ja")
                    Else
                        DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Nein")
                        If AusgabeAlsBlankett Then
                            ' Uses the total as it stands before this row. Rows that add to the
                            ' total, such as {Zuschlag}, set the field again after adding.
                            DatenEmpfänger.SetField("ÜbertragUnterdrücken", IIf(dblGesamtSumme = 0, "Ja", "Nein"))
                        End If
                    End If

                    'es gibt folgende Fälle:
                    'Positionszeilen:           Zeilentyp>9
                    '-- Stunden                 Zeilentyp = 0
                    '-- Pakethierarchie        ControlString=EndOfHierarchiy
                    '-- einfache Positionen    Zeilentyp > 0
                    '   hier gibt es Sonderzeilentypen z.B. Seitenumbruch

                    'dem Standard kommt Zeilentyp=0
                    If NotDBNull(objRow.Item("Zeilentyp"), 0.0#) = 0.0# Then
                        'Arbeitsstunden
                        If objRow.Item("ControlString").ToString = "{}" Then
                            'Stundenposition
                            StdPosVerarbeiten(objRow, DatenEmpfänger)
                        Else
                            'Paketposition

                            '--------------------------------------------------------------------
                            'im PaketEnde muss die gesamtsumme wieder ausgewiesen werden
                            '--------------------------------------------------------------------------------
                            If objRow.Item("ControlString") = "{PaketEnde}" Or objRow.Item("ControlString") = "{PaketAnfang}" Then
                                '--------------------------------------------------------------------------------
                                StdPosVerarbeiten(objRow, DatenEmpfänger)
                                '--------------------------------------------------------------------------------

                            ElseIf objRow.Item("ControlString") = "{Zuschlag}" Then
                                '------------------------------------------------------------------------------
                                'Zuschlag
                                '------------------------------------------------------------------------------
                                dblLaufendeSumme = dblLaufendeSumme + NotDBNull(objRow.Item("GP"), 0.0#)
                                ' A surcharge row adds its GP to both running totals before
                                ' printing. A DBNull GP counts as 0 and leaves both totals
                                ' unchanged.
                                dblGesamtSumme = dblGesamtSumme + NotDBNull(objRow.Item("GP"), 0.0#)

                                ' Menge and Position come from the row's print strings, which
                                ' GetDruckMenge formats for output.
                                DatenEmpfänger.SetField("Menge", GetDruckMenge(objRow.Item("DruckMenge").ToString))
                                DatenEmpfänger.SetField("Position", objRow.Item("Position").ToString)
                                'Preis im Langtext?
                                DatenEmpfänger.SetField("InfoPreis", "")
                                DatenEmpfänger.SetField("Bezeichnung", objRow.Item("Bezeichnung").ToString)
                                ' A surcharge has no separate unit price, so EP is set to the
                                ' row's GP.
                                DatenEmpfänger.SetField("EP", NotDBNull(objRow.Item("GP"), 0.0#))
                                ' With DruckOhneEPGP set, the printed GP becomes 0, but EP keeps
                                ' the surcharge amount and the totals have already been increased.
                                If DruckOhneEPGP Then
                                    DatenEmpfänger.SetField("GP", 0)
                                Else
                                    DatenEmpfänger.SetField("GP", NotDBNull(objRow.Item("GP"), 0.0#))
                                End If
                                DatenEmpfänger.SetField("Zeilentyp", "Position")
                                DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objRow.Item("DruckEP").ToString))
                                DatenEmpfänger.SetField("DruckGP", GetDruckPreis(objRow.Item("DruckGP").ToString))
                                ' The total now includes this surcharge, so the blank-form
                                ' suppression is checked again. Example: an opening surcharge of
                                ' 50 raises dblGesamtSumme from 0 to 50, which switches the field
                                ' to "Nein".
                                If AusgabeAlsBlankett Then
                                    DatenEmpfänger.SetField("ÜbertragUnterdrücken", IIf(dblGesamtSumme = 0, "Ja", "Nein"))
                                End If
                                ' DruckeZeileAbschließen is the common end step that sends the
                                ' filled fields for position-like rows.
                                DruckeZeileAbschließen(DatenEmpfänger)
                            ElseIf objRow.Item("ControlString") = "{ZWSumme}" Then
                                '------------------------------------------------------------------------------
                                'Zwischensumme
                                '------------------------------------------------------------------------------
                                DatenEmpfänger.SetField("Menge", "")
                                ' A subtotal shows its amount only as text, through InfoPreis and
                                ' DruckEP. EP and GP are set to 0, so the numeric price fields
                                ' carry no amount for this row.
                                DatenEmpfänger.SetField("Position", "")
                                DatenEmpfänger.SetField("InfoPreis", GetDruckPreis(objRow.Item("DruckGP").ToString))
                                DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objRow.Item("DruckEP").ToString))
                                DatenEmpfänger.SetField("Bezeichnung", objRow.Item("Bezeichnung").ToString)
                                DatenEmpfänger.SetField("EP", 0.0#)
                                DatenEmpfänger.SetField("GP", 0.0#)
                                DatenEmpfänger.SetField("Zeilentyp", "ZWSumme")
                                DruckeZeileAbschließen(DatenEmpfänger)
                            ElseIf objRow.Item("ControlString") = "{NeueSeite}" Then
                                '------------------------------------------------------------------------------
                                'Seitenumbruch
                                '------------------------------------------------------------------------------
                                DatenEmpfänger.SeitenumbruchEinfügen()
                            ElseIf objRow.Item("ControlString") = "{Leerzeile}" Then
                                ' Prints Menge empty rows, one LLPrintFields call each. When
                                ' LLPrintFields returns -998, LLPrint is called, LeereSeite
                                ' becomes True and Exit While leaves the outer loop, so the
                                ' remaining empty rows are not printed. Example: with Menge 3 and
                                ' -998 on the second call, only the first row is printed before
                                ' the loop ends.
                                DatenEmpfänger.SetField("Zeilentyp", "Leerzeile")
                                Dim i As Integer
                                i = 1
                                ' Menge is compared late-bound against the counter. A Menge of 0
                                ' or less prints nothing, but Zeilentyp is still reset afterwards.
                                While i <= objRow.Item("Menge")
                                    LeereSeite = False
                                    Do While DatenEmpfänger.LLPrintFields() = -998
                                        DatenEmpfänger.LLPrint()
                                        LeereSeite = True
                                        Exit While
                                    Loop
                                    i += 1
                                End While
                                ' Zeilentyp is cleared so the "Leerzeile" type does not carry over
                                ' to the fields of the next row.
                                DatenEmpfänger.SetField("Zeilentyp", "")
                            ElseIf objRow.Item("ControlString") = "BHZ" Then
                                ' A hierarchy summary heading gets its text from
                                ' BezeichnungAufbauen, which builds the description from the row.
                                DatenEmpfänger.SetField("Zeilentyp", "Hierarchiezusammenstellung")
                                DatenEmpfänger.SetField("Position", objRow.Item("Position").ToString)
                                DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                DruckeZeileAbschließen(DatenEmpfänger)
                            ElseIf objRow.Item("ControlString") = "TBHZ" Then
                                ' When only the overall summary is printed, partial amounts add to
                                ' the totals only if InfoPreis is numeric. GetDruckPreis formats
                                ' the value, and CDbl converts it back to a number for the
                                ' addition.
                                If m_blnNurGesamtzusammenstellung Then
                                    If IsNumeric(objRow.Item("InfoPreis").ToString) Then
                                        dblLaufendeSumme = dblLaufendeSumme + CDbl(GetDruckPreis(objRow.Item("InfoPreis").ToString))
                                        dblGesamtSumme = dblGesamtSumme + CDbl(GetDruckPreis(objRow.Item("InfoPreis").ToString))
                                    End If
                                End If
                                DatenEmpfänger.SetField("Position", objRow.Item("Position").ToString)
                                ' Summary rows can hold several price lines, so the multi-line
                                ' formatter is used for all three price fields.
                                DatenEmpfänger.SetField("InfoPreis", GetMultiLineDruckPreis(objRow.Item("InfoPreis").ToString))
                                DatenEmpfänger.SetField("DruckEP", GetMultiLineDruckPreis(objRow.Item("DruckEP").ToString))
                                DatenEmpfänger.SetField("DruckGP", GetMultiLineDruckPreis(objRow.Item("DruckGP").ToString))
                                DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                DatenEmpfänger.SetField("Zeilentyp", "TeilbetragHierarchiezusammenstellung")
                                DruckeZeileAbschließen(DatenEmpfänger)
                            ElseIf objRow.Item("ControlString") = "EHZ" Then
                                ' The closing summary row prints totals as text only and does not
                                ' change dblLaufendeSumme or dblGesamtSumme.
                                DatenEmpfänger.SetField("Zeilentyp", "SummeHierarchiezusammenstellung")
                                DatenEmpfänger.SetField("InfoPreis", GetMultiLineDruckPreis(objRow.Item("InfoPreis").ToString))
                                DatenEmpfänger.SetField("DruckEP", GetMultiLineDruckPreis(objRow.Item("DruckEP").ToString))
                                DatenEmpfänger.SetField("DruckGP", GetMultiLineDruckPreis(objRow.Item("DruckGP").ToString))
                                DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                DruckeZeileAbschließen(DatenEmpfänger)
                            ElseIf objRow.Item("ControlString") = "{Bilddatei}" Then
                                ' Nothing happens for an empty file name. For a non-empty name, a
                                ' print pass runs even if the resolved file does not exist, and in
                                ' that case the other fields keep their previous values.
                                If objRow.Item("BildAusdatei").ToString <> "" Then
                                    ' ProgVars.GetDateinameAllgemein resolves the stored name to a
                                    ' full path before the existence check.
                                    strDateinameUnterschriftBild = ProgVars.GetDateinameAllgemein(objRow.Item("BildAusdatei").ToString)
                                    If FileExist(strDateinameUnterschriftBild) Then
                                        Dim Vorschau As New System.Windows.Forms.PictureBox
                                        DruckfelderLeerSetzen(DatenEmpfänger)
                                        ' Load or image errors are swallowed, so an unreadable
                                        ' image leaves the cleared fields and the row is still
                                        ' printed.
                                        Try
                                            Vorschau.Load(strDateinameUnterschriftBild)
                                            DatenEmpfänger.SetField("Bilddatei", Vorschau.Image)
                                            DatenEmpfänger.SetField("BildHöhe", Vorschau.Image.Height)
                                            DatenEmpfänger.SetField("BildBreite", Vorschau.Image.Width)
                                        Catch ex As Exception

                                        End Try
                                    End If
                                    ' Repeats the print while LLPrintFields returns -998, calling
                                    ' LLPrint between tries, so the image row is printed by the
                                    ' end of this loop.
                                    Do While DatenEmpfänger.LLPrintFields() = -998
                                        DatenEmpfänger.LLPrint()
                                    Loop
                                    ' The image fields are reset so later rows do not print the
                                    ' picture again.
                                    DatenEmpfänger.SetField("Bilddatei", "")
                                    DatenEmpfänger.SetField("BildHöhe", 0)
                                    DatenEmpfänger.SetField("BildBreite", 0)
                                End If
                            ElseIf objRow.Item("ControlString") = "{Textdatei}" Then
                                'die Daten aus einer Datei einsetzen
                                strDateinameUnterschriftBild = ProgVars.GetDateinameAllgemein(objRow.Item("TextAusDatei").ToString)
                                ' The file name is replaced by the file's contents.
                                strDateinameUnterschriftBild = FileToString(strDateinameUnterschriftBild)
                                ' Contents containing "{\rtf" (case-insensitive) are passed as
                                ' they are after ClearAfter. Plain text also has every CRLF pair
                                ' turned into a single CR.
                                If InStr(strDateinameUnterschriftBild, "{\rtf", CompareMethod.Text) > 0 Then
                                    Dim objText As System.Windows.Forms.RichTextBox = New System.Windows.Forms.RichTextBox
                                    objText.Rtf = strDateinameUnterschriftBild
                                    objText.SelectionStart = 1
                                    objText.SelectionLength = 0
                                    'Fontstyle hier im angegebenen Font
                                    'und Ansiconvert, da RTF hier inkompatibel ist
                                    DatenEmpfänger.SetField("Bezeichnung", ClearAfter(strDateinameUnterschriftBild, vbCrLf))
                                Else
                                    'ohne RTF
                                    DatenEmpfänger.SetField("Bezeichnung", Replace(ClearAfter(strDateinameUnterschriftBild, vbCrLf), vbCrLf, vbCr))
                                End If
                                ' The file contents are printed as an ordinary position line.
                                DatenEmpfänger.SetField("Zeilentyp", "Position")
                                DruckeZeileAbschließen(DatenEmpfänger)
                            ElseIf objRow.Item("ControlString") = "{ÜbertragZurück}" Then
                                ' All fields are cleared except GP, so the carried-back amount is
                                ' the only value on this printed row.
                                DruckfelderLeerSetzen(DatenEmpfänger)
                                DatenEmpfänger.SetField("GP", NotDBNull(objRow.Item("GP"), 0.0#))
                                ' LeereSeite ends up True only if at least one LLPrintFields call
                                ' returned -998 and LLPrint ran.
                                LeereSeite = False
                                Do While DatenEmpfänger.LLPrintFields() = -998
                                    DatenEmpfänger.LLPrint()
                                    LeereSeite = True
                                Loop
                                ' GP is reset so the carried-back amount does not repeat on the
                                ' next row.
                                DatenEmpfänger.SetField("GP", 0)
                            ElseIf objRow.Item("ControlString") = "{Leerzeile}" Then
                                DatenEmpfänger.LeerzeileEinfügen(1)
                            ElseIf objRow.Item("ControlString") = "{Summenstrich}" _
                            OrElse objRow.Item("ControlString") = "{LinieEinfach}" Then
                                ' LeerzeilenZwischenPositionen is set to 0 only while the line is
                                ' inserted and then restored. Code that reads it during the
                                ' insertion sees 0, and later rows keep the configured value.
                                Dim i As Integer
                                i = LeerzeilenZwischenPositionen
                                LeerzeilenZwischenPositionen = 0
                                DatenEmpfänger.LinieEinfachEinfügen()
                                LeerzeilenZwischenPositionen = i
                            ElseIf objRow.Item("ControlString") = "{LinieDoppelt}" Then
                                ' Same save, zero and restore pattern as for the single line.
                                Dim i As Integer
                                i = LeerzeilenZwischenPositionen
                                LeerzeilenZwischenPositionen = 0
                                DatenEmpfänger.LinieDoppeltEinfügen()
                                LeerzeilenZwischenPositionen = i
                                ''''''''''''''''''''''''''''''''''''ERGÄNZUNGEN FÜR KORREKTURRECHNUNGEN
                            ElseIf Not RechnungsabschlußUnterdrücken AndAlso Left(objRow.Item("ControlString"), 3) = "RA_" Then
                                ' *** Achtung: In den Rechnungsabschluß-Bereich darf man nicht hoppsen,
                                ' *** da dann der CRLF-Zähler durcheinander kommt und Y-Positionen von Text-
                                ' *** boxen auf der Summerungsseite nicht korrekt stimmen.

                                ÜberträgeDrucken = False

                                ' From here on, transfers stay off for every later row until a new
                                ' {Übertrag…} switch. The blank-line spacing is set to 0 and is
                                ' not restored. When RechnungsabschlußUnterdrücken is True, RA_
                                ' rows fall through to the final Else and print as standard
                                ' positions.
                                DruckfelderLeerSetzen(DatenEmpfänger)
                                LeerzeilenZwischenPositionen = 0
                                ' RA_ rows call the receiver's own DruckZeileAbschließen instead
                                ' of this class's DruckeZeileAbschließen.
                                If objRow.Item("ControlString") = "RA_ABABZUG" Then
                                    ' A deduction shows its amount in DruckGP and EP/GP, but it
                                    ' does not change the running totals.
                                    DatenEmpfänger.SetField("Menge", "")
                                    DatenEmpfänger.SetField("Position", "")
                                    DatenEmpfänger.SetField("DruckGP", GetDruckPreis(objRow.Item("DruckGP").ToString))
                                    DatenEmpfänger.SetField("InfoPreis", "")
                                    DatenEmpfänger.SetField("DruckEP", "")
                                    DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                    DatenEmpfänger.SetField("EP", NotDBNull(objRow.Item("EP"), 0.0#))
                                    DatenEmpfänger.SetField("GP", NotDBNull(objRow.Item("GP"), 0.0#))
                                    DatenEmpfänger.SetField("Zeilentyp", "Abzug")
                                    DatenEmpfänger.DruckZeileAbschließen()
                                ElseIf objRow.Item("ControlString") = "RA_ENDBETRAG" Then
                                    ' Final amount and intermediate sum rows start with a single
                                    ' line. Their amount is only text in InfoPreis, and EP/GP are
                                    ' 0.
                                    DatenEmpfänger.LinieEinfachEinfügen()
                                    DatenEmpfänger.SetField("Menge", "")
                                    DatenEmpfänger.SetField("Position", "")
                                    DatenEmpfänger.SetField("InfoPreis", GetDruckPreis(objRow.Item("DruckGP").ToString))
                                    DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objRow.Item("DruckEP").ToString))
                                    DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                    DatenEmpfänger.SetField("EP", 0.0#)
                                    DatenEmpfänger.SetField("GP", 0.0#)
                                    DatenEmpfänger.SetField("Zeilentyp", "Endbetrag")
                                    DatenEmpfänger.DruckZeileAbschließen()
                                ElseIf objRow.Item("ControlString") = "RA_ZWSUMME" Then
                                    DatenEmpfänger.LinieEinfachEinfügen()
                                    DatenEmpfänger.SetField("Menge", "")
                                    DatenEmpfänger.SetField("Position", "")
                                    DatenEmpfänger.SetField("InfoPreis", GetDruckPreis(objRow.Item("DruckGP").ToString))
                                    DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objRow.Item("DruckEP").ToString))
                                    DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                    DatenEmpfänger.SetField("EP", 0.0#)
                                    DatenEmpfänger.SetField("GP", 0.0#)
                                    DatenEmpfänger.SetField("Zeilentyp", "RechnungZwischensumme")
                                    DatenEmpfänger.DruckZeileAbschließen()
                                ElseIf objRow.Item("ControlString") = "RA_ZWSUMMEEND" Then
                                    DatenEmpfänger.LinieEinfachEinfügen()
                                    DatenEmpfänger.SetField("Menge", "")
                                    DatenEmpfänger.SetField("Position", "")
                                    DatenEmpfänger.SetField("InfoPreis", GetDruckPreis(objRow.Item("DruckGP").ToString))
                                    DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objRow.Item("DruckEP").ToString))
                                    ' The closing subtotal gets a label before its description.
                                    ' The gross label is used if an RA_MWST row was already
                                    ' printed in this run, otherwise the net label. Example:
                                    ' RA_ADD, RA_MWST, then RA_ZWSUMMEEND gives the gross text.
                                    strDateinameUnterschriftBild = BezeichnungAufbauen(objRow)
                                    ' The label texts come from AktDatenEmpfänger's
                                    ' VorlageSchachtInfo, not from the DatenEmpfänger parameter.
                                    If blnMWSTAusgegeben Then
                                        strDateinameUnterschriftBild = AppendString(AktDatenEmpfänger.VorlageSchachtInfo.RechAbschluß_BruttoBetragText & vbCrLf, strDateinameUnterschriftBild)
                                    Else
                                        strDateinameUnterschriftBild = AppendString(AktDatenEmpfänger.VorlageSchachtInfo.RechAbschluß_NettoBetragText & vbCrLf, strDateinameUnterschriftBild)
                                    End If

                                    DatenEmpfänger.SetField("Bezeichnung", strDateinameUnterschriftBild)

                                    DatenEmpfänger.SetField("EP", 0.0#)
                                    DatenEmpfänger.SetField("GP", 0.0#)
                                    DatenEmpfänger.SetField("Zeilentyp", "RechnungZwischensumme")
                                    DatenEmpfänger.DruckZeileAbschließen()
                                ElseIf objRow.Item("ControlString") = "RA_MULT" _
                                OrElse objRow.Item("ControlString") = "RA_MWST" Then
                                    ' OrElse keeps the flag True once any RA_MWST row has been
                                    ' seen. RA_MULT rows never reset it.
                                    blnMWSTAusgegeben = blnMWSTAusgegeben OrElse objRow.Item("ControlString") = "RA_MWST"
                                    ' Multiplier and VAT rows add their GP to both totals.
                                    ' DruckOhneEPGP only zeroes the printed EP/GP, not the sums.
                                    dblLaufendeSumme = dblLaufendeSumme + NotDBNull(objRow.Item("GP"), 0.0#)
                                    dblGesamtSumme = dblGesamtSumme + NotDBNull(objRow.Item("GP"), 0.0#)
                                    DatenEmpfänger.SetField("Menge", "")
                                    DatenEmpfänger.SetField("Position", "")
                                    DatenEmpfänger.SetField("InfoPreis", GetDruckPreis(objRow.Item("DruckGP").ToString))
                                    If DruckOhneEPGP Then
                                        DatenEmpfänger.SetField("EP", 0)
                                        DatenEmpfänger.SetField("GP", 0)
                                    Else
                                        DatenEmpfänger.SetField("EP", NotDBNull(objRow.Item("EP"), 0.0#))
                                        DatenEmpfänger.SetField("GP", NotDBNull(objRow.Item("GP"), 0.0#))
                                    End If
                                    If objRow.Item("ControlString") = "RA_MWST" Then
                                        strDateinameUnterschriftBild = BezeichnungAufbauen(objRow)
                                        strDateinameUnterschriftBild = strDateinameUnterschriftBild
                                        DatenEmpfänger.SetField("Bezeichnung", strDateinameUnterschriftBild)
                                        ' A separate VAT row type is used only if the layout uses
                                        ' the variable Vorlage2. Otherwise the VAT row is printed
                                        ' like an intermediate sum.
                                        If IsVariableUsed("Vorlage2") Then
                                            DatenEmpfänger.SetField("Zeilentyp", "RechnungMwStBetrag")
                                        Else
                                            DatenEmpfänger.SetField("Zeilentyp", "RechnungZwischensumme")
                                        End If
                                    Else
                                        DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                        DatenEmpfänger.SetField("Zeilentyp", "RechnungZwischensumme")
                                    End If
                                    DatenEmpfänger.SetField("DruckEP", "")
                                    DatenEmpfänger.SetField("DruckGP", "")
                                    ' Invoice closing rows always suppress transfer lines,
                                    ' regardless of ÜberträgeDrucken.
                                    DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Ja")
                                    DatenEmpfänger.DruckZeileAbschließen()
                                ElseIf objRow.Item("ControlString") = "RA_ADD" Then
                                    ' An addition row works like a surcharge: GP is added to both
                                    ' totals, and both EP and GP show the GP value unless
                                    ' DruckOhneEPGP zeroes them.
                                    dblLaufendeSumme = dblLaufendeSumme + NotDBNull(objRow.Item("GP"), 0.0#)
                                    dblGesamtSumme = dblGesamtSumme + NotDBNull(objRow.Item("GP"), 0.0#)
                                    DatenEmpfänger.SetField("Menge", "")
                                    DatenEmpfänger.SetField("Position", "")
                                    ' Preis im Langtext?
                                    DatenEmpfänger.SetField("InfoPreis", GetDruckPreis(objRow.Item("DruckGP")))
                                    DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
                                    If DruckOhneEPGP Then
                                        DatenEmpfänger.SetField("EP", 0)
                                        DatenEmpfänger.SetField("GP", 0)
                                    Else
                                        DatenEmpfänger.SetField("EP", NotDBNull(objRow.Item("GP"), 0.0#))
                                        DatenEmpfänger.SetField("GP", NotDBNull(objRow.Item("GP"), 0.0#))
                                    End If
                                    DatenEmpfänger.SetField("Zeilentyp", "RechnungZwischensumme")
                                    DatenEmpfänger.SetField("DruckEP", "")
                                    DatenEmpfänger.SetField("DruckGP", "")
                                    DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Ja")
                                    DatenEmpfänger.DruckZeileAbschließen()
                                End If
                            Else
                                ' Any other control string in the Zeilentyp 0 branch, including
                                ' the empty "{}" hours case handled above, is processed as a
                                ' standard position. A DBNull Zeilentyp counts as 0 for this
                                ' branch.
                                StdPosVerarbeiten(objRow, DatenEmpfänger)
                            End If
                            'Ende Paketposition
                        End If
                        'Ende Arbeitsstunden
                    ElseIf objRow.Item("Zeilentyp") > 0 Then
                        ' Reached for positive Zeilentyp values. A positive type that matches none
                        ' of the tests below prints nothing. Negative values go to the final Else
                        ' and print as a hierarchy level.
                        If objRow.Item("Zeilentyp") = Z_Seitenvorschub Then
                            '------------------------------------------------------------------------------
                            'Seitenumbruch
                            '------------------------------------------------------------------------------
                            DatenEmpfänger.SeitenumbruchEinfügen()
                        ElseIf objRow.Item("Zeilentyp") = Z_Textbaustein Then
                            '------------------------------------------------------------------------------
                            'Textbaustein (EinzelZusatztext,HierarchieTitel,TitelnachPos)
                            '------------------------------------------------------------------------------
                            'hier Text nur Ansiconvert wenn es sich um einen RTF-Text handelt,
                            'denn nur in diesem Zusammenhang tritt das Problem mit der
                            'Buchstabenkompatibilität auf.
                            'nicht schön, aber unter dem Preisdruck muss es erst einmal gehen
                            'und wir können ja nicht ganze Druckmodule heraus nehmen
                            If RTFAlsANSIDrucken Then
                                ' With RTFAlsANSIDrucken set, only text that IsRTFText recognises
                                ' as RTF is converted. Plain text passes unchanged.
                                If IsRTFText(objRow.Item("Bezeichnung").ToString) Then
                                    DatenEmpfänger.SetField("Bezeichnung", RTFTextToANSI(objRow.Item("Bezeichnung")))
                                Else
                                    DatenEmpfänger.SetField("Bezeichnung", objRow.Item("Bezeichnung").ToString)
                                End If
                            Else
                                DatenEmpfänger.SetField("Bezeichnung", objRow.Item("Bezeichnung").ToString)
                            End If
                            DatenEmpfänger.SetField("Zeilentyp", "Position")
                            ' A text block is printed through the normal position path.
                            DruckeZeileAbschließen(DatenEmpfänger)
                        ElseIf Left(objRow.Item("ControlString"), 7) = "{HStufe" Then
                            ' Rows marked "{HStufe…" print a hierarchy heading. "{EHStufe…" rows
                            ' are tested next and print the end of a hierarchy level.
                            HierarchiestufeAusgeben(objRow, DatenEmpfänger)
                        ElseIf Left(objRow.Item("ControlString"), 8) = "{EHStufe" Then
                            HierarchieEndeAusgeben(objRow, DatenEmpfänger)
                        End If
                    Else
                        '------------------------------------------------------------------------------
                        'Überschriften müssen Stufe für Stufe ausgedruckt werden
                        '------------------------------------------------------------------------------
                        HierarchiestufeAusgeben(objRow, DatenEmpfänger)
                    End If
                End If
            End If
        End If
        ''''''''''''''''''''''''''''''''''''''''''''' Text anhängen ''''''''''''
        If DetailEOF() Then
            ' blnPing marks whether the next output should start after an LLPrint, and later
            ' whether the extra closing row is printed.
            Dim blnPing As Boolean = False
            ' No closing or payment text row may show a transfer line.
            DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Ja")
            ' The closing text is printed in chunks separated by "<Seitenvorschub>" markers. The
            ' loop ends only once CutBeforeChar has used up temp, and after each chunk that ended
            ' at a marker, LLPrint is called.
            If Schlußtext <> "" Then
                Dim temp As String
                Dim strPage As String
                temp = Schlußtext
                Do While temp <> ""
                    blnPing = InStr(temp, "<Seitenvorschub>", CompareMethod.Text) > 0
                    strPage = CutBeforeChar(temp, "<Seitenvorschub>", "l")
                    ' A "<GiroCode>" marker in a chunk splits it: the text before the marker, then
                    ' an empty row of type GiroCode, then what is left in strPage.
                    If InStr(strPage, "<GiroCode>", CompareMethod.Text) > 0 Then
                        DatenEmpfänger.SetField("Schlusstext", CutBeforeChar(strPage, "<GiroCode>", "l"))
                        DatenEmpfänger.DruckZeileAbschließen()
                        DatenEmpfänger.SetField("Schlusstext", "")
                        DatenEmpfänger.SetField("Zeilentyp", "GiroCode")
                        DatenEmpfänger.DruckZeileAbschließen()
                        ' Zeilentyp is cleared right after the GiroCode row, so the rest of the
                        ' text prints as ordinary closing text.
                        DatenEmpfänger.SetField("Zeilentyp", "")
                        DatenEmpfänger.SetField("Schlusstext", strPage)
                        DatenEmpfänger.DruckZeileAbschließen()
                    Else
                        DatenEmpfänger.SetField("Schlusstext", strPage)
                        DatenEmpfänger.DruckZeileAbschließen()
                    End If
                    If blnPing Then
                        DatenEmpfänger.LLPrint()
                    End If
                Loop
            End If
            ' Payment text follows the same chunking and GiroCode handling as the closing text,
            ' using the Zahltext field.
            If Zahltext <> "" Then
                Dim temp As String
                Dim strPage As String
                temp = Zahltext
                Do While temp <> ""
                    blnPing = InStr(temp, "<Seitenvorschub>", CompareMethod.Text) > 0
                    strPage = CutBeforeChar(temp, "<Seitenvorschub>", "l")

                    If InStr(strPage, "<GiroCode>", CompareMethod.Text) > 0 Then
                        DatenEmpfänger.SetField("Zahltext", CutBeforeChar(strPage, "<GiroCode>", "l"))
                        DatenEmpfänger.DruckZeileAbschließen()
                        DatenEmpfänger.SetField("Zahltext", "")
                        DatenEmpfänger.SetField("Zeilentyp", "GiroCode")
                        DatenEmpfänger.DruckZeileAbschließen()
                        DatenEmpfänger.SetField("Zeilentyp", "")
                        DatenEmpfänger.SetField("Zahltext", strPage)
                        DatenEmpfänger.DruckZeileAbschließen()
                    Else
                        DatenEmpfänger.SetField("Zahltext", strPage)
                        DatenEmpfänger.DruckZeileAbschließen()
                    End If
                    If blnPing Then
                        DatenEmpfänger.LLPrint()
                    End If
                Loop
            End If
            ' The contract text is printed after both texts and before the optional extra closing
            ' row.
            RIBVertragTextNachLVAusgeben(DatenEmpfänger)
            ' The setting key "DRK_SchlussText_<FormNummer>_<VorlageNr>" is checked first, then
            ' "DRK_SchlussText_<FormNummer>". Trim removes the leading space that Str adds. Value
            ' 1 requests the extra closing row, and 2 also calls LLPrint first. Example: form 12,
            ' template 3 gives "DRK_SchlussText_12_3". If that value is 0, the form-wide key
            ' decides.
            If Val(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("DRK_SchlussText_" & Trim(Str(FormNummer)) & "_" & Trim(Str(VorlageNr)), "0")) = 1 Then
                blnPing = True
            ElseIf Val(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("DRK_SchlussText_" & Trim(Str(FormNummer)) & "_" & Trim(Str(VorlageNr)), "0")) = 2 Then
                DatenEmpfänger.LLPrint()
                blnPing = True
            ElseIf Val(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("DRK_SchlussText_" & Trim(Str(FormNummer)), "0")) = 1 Then
                blnPing = True
            ElseIf Val(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("DRK_SchlussText_" & Trim(Str(FormNummer)), "0")) = 2 Then
                DatenEmpfänger.LLPrint()
                blnPing = True
            End If

            ' The extra closing row carries only its row type, since all other fields are cleared
            ' first.
            If blnPing Then
                DruckfelderLeerSetzen(DatenEmpfänger)
                DatenEmpfänger.SetField("Zeilentyp", "ZusatzSchlußtext")
                DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Ja")
                DatenEmpfänger.DruckZeileAbschließen()
            End If

            ' A signature image is printed only if a file name is set and the file exists.
            If DateinameUnterschriftBild <> "" Then
                If FileExist(DateinameUnterschriftBild) Then
                    Dim Vorschau As New System.Windows.Forms.PictureBox
                    ' There is no Try here, so a load error ends the method with an exception.
                    Vorschau.Load(DateinameUnterschriftBild)
                    DruckfelderLeerSetzen(DatenEmpfänger)
                    DatenEmpfänger.SetField("UnterschriftKunde.Bilddatei", Vorschau.Image)
                    DatenEmpfänger.SetField("UnterschriftKunde.Kundenname", KundennameUnterschriftBild)
                    DatenEmpfänger.SetField("UnterschriftKunde.EMail", EMailUnterschrift)
                    DatenEmpfänger.SetField("UnterschriftKunde.EMailSenden", EMailSendenUnterschrift)
                    ' Size in millimetres is pixels divided by dots per inch, times 25.4. Example:
                    ' 600 pixels at 300 dpi gives 2 inches, which is 50.8 mm.
                    DatenEmpfänger.SetField("UnterschriftKunde.BildHöheMM", Vorschau.Image.Height / Vorschau.Image.HorizontalResolution * 25.4)
                    DatenEmpfänger.SetField("UnterschriftKunde.BildBreiteMM", Vorschau.Image.Width / Vorschau.Image.VerticalResolution * 25.4)
                    DatenEmpfänger.DruckZeileAbschließen()
                    ' The fields are cleared again so the image and signer data do not appear on
                    ' any later output.
                    DruckfelderLeerSetzen(DatenEmpfänger)
                End If
            End If
        End If

    End Sub
#End Region

End Class
