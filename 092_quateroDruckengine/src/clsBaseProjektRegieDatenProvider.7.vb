' Fills named fields on a clsLLDruckDatenEmpfänger from rows of a print DataTable and pushes them
' into the List & Label print job. StdPosVerarbeiten handles ordinary positions, and
' HierarchiestufeAusgeben and HierarchieEndeAusgeben handle the start and end rows of a hierarchy
' level. Each of them builds the description through BezeichnungAufbauen or the RTF helpers and
' formats numbers through the overridable GetDruckPreis, GetMultiLineDruckPreis and GetDruckMenge
' hooks. Each finishes the row with DruckeZeileAbschließen, which prints it and appends the
' configured blank lines. The running totals, m_blnInPaket, LeereSeite and m_strCurZeilentyp carry
' over from one call to the next, so rows must arrive in print order. Option Compare Text makes
' every = comparison of strings in this file case-insensitive, so "zt_" matches "ZT_" as well.
Option Compare Text

Imports combit.ListLabel25
Imports Quatero.Basis.Forms.UtilForms
Imports Quatero.Basis.DataSets
Imports Quatero.Datenbank
Imports Quatero.DebugOutput
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben


Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.ProjektRegieauftrag.Basis


''' <summary>
''' Datenprovider für PA und RA-Listen
''' </summary>
''' <remarks></remarks>
''' 
Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider
    Implements Quatero.ProjektRegieauftrag.Basis.IVorgangBuchungsdaten


    ''' <summary>
    ''' Standardposition verarbeiten
    ''' </summary>
    ''' <param name="objDruckRS"></param>
    ''' <param name="DatenEmpfänger"></param>
    ''' <remarks></remarks>
    Public Sub StdPosVerarbeiten(ByVal objDruckRS As DataRow, ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger)
        ' strBez ends up holding the text for the Bezeichnung field. It comes from
        ' BezeichnungAufbauen when Bez2 is filled. Otherwise it comes from the Bezeichnung column,
        ' either reduced to plain text (RTFAlsANSIDrucken) or kept as RTF.
        Dim strBez As String

        ' Beginn druckzentrale
        '"Zentrale Bezeichnungen ermitteln"
        '13.06.02, aufbauen wenn Bezeichnung2 ungleich "" wird
        '12.09.06, weiter prüfen ob es sich um 16bit handelt, oder immer RTF als ANSI-Druck

        '27.11.2007 Änderung wenn Text Rtf ist und nur ein Zeilenumbruch vorhanden ist wird dieser entfernt.,

        If objDruckRS("Bez2") <> String.Empty Then
            ' bez2 <> ""
            strBez = BezeichnungAufbauen(objDruckRS)
        Else
            If RTFAlsANSIDrucken Then
                strBez = RTFTextToANSI(objDruckRS("Bezeichnung").ToString)
            Else
                ' 13.06.02, Änderung
                strBez = objDruckRS("Bezeichnung").ToString
                If IsRTFText(strBez) Then

                    '27.11.2007, wenn es sich um RTFText handelt und nur ein Zeilenumbruch dann muss dieser entfernt werden.
                    '"\par }" & vbcrLF & "
                    If Microsoft.VisualBasic.Right(strBez, 8) = "\par }" & vbCrLf Then
                        ' The 8 characters cut here are "\par }" plus CR LF, and a single "}"
                        ' closes the RTF again. So a text ending in "x\par }" & vbCrLf becomes one
                        ' ending in "x}", and it prints without a trailing empty paragraph.
                        strBez = Left$(strBez, Len(strBez) - 8) & "}"
                    End If

                End If
            End If
        End If

        'DruckMenge kann durch Funktion überschrieben werden, um die Menge formatieren zu können zB.
        'Line1400, etc.
        'GET :GetDruckMenge()


        DatenEmpfänger.SetField("Menge", GetDruckMenge(objDruckRS("DruckMenge").ToString))
        DatenEmpfänger.SetField("Position", objDruckRS("Position").ToString)
        DatenEmpfänger.SetField("Einheit", objDruckRS("Einheit").ToString)

        ' Page-feed markers are honoured only in plain text, and RTF starting with "{\rtf1" is
        ' printed whole. CompareMethod.Text finds the marker in any letter case.
        If InStr(strBez, "<Seitenvorschub>", CompareMethod.Text) > 0 And Not Left(strBez, 6) = "{\rtf1" Then
            ' Reseten des Info - Preises, damit bei Seitenvorschub nicht im Bereich des 2. Strichs nochmal der Summenbetrag dargestellt wird
            DatenEmpfänger.SetField("InfoPreis", "")
            ' Zeilentyp wichtig für Unterstreichung
            ' (21.11.97)
            If Left(objDruckRS("Controlstring"), 3) = "ZT_" Then
                ' Mid from character 4 drops the "ZT_" prefix, so "ZT_Titel" gives the row type
                ' "Titel"; at most 200 characters are taken.
                DatenEmpfänger.SetField("Zeilentyp", Mid(objDruckRS("Controlstring"), 4, 200))
            Else
                DatenEmpfänger.SetField("Zeilentyp", "Position")
            End If
            ' Prices are blanked so that they appear only on the final part of the text, the one
            ' after the last page feed.
            DatenEmpfänger.SetField("DruckEP", "")
            DatenEmpfänger.SetField("DruckGP", "")

            Dim blnWeiterDrucken As Boolean = True

            While blnWeiterDrucken
                ' Each pass prints the text before the next marker. The loop ends only once strBez
                ' no longer contains the marker, so it relies on CutBeforeChar shortening strBez.
                DatenEmpfänger.SetField("Bezeichnung", CutBeforeChar(strBez, "<Seitenvorschub>", "l"))

                ' A result of -998 from LLPrintFields means the row has to be printed again.
                ' LLPrint is called in between and the attempt is repeated until the row is
                ' accepted.
                While DatenEmpfänger.LLPrintFields() = -998
                    DatenEmpfänger.LLPrint()
                End While

                ' This extra LLPrint, after the row has gone out, produces the page feed that the
                ' marker asks for.
                DatenEmpfänger.LLPrint()
                ' Quantity, position and unit are cleared so that the continuation parts on the
                ' following pages do not repeat them.
                DatenEmpfänger.SetField("Menge", "")
                DatenEmpfänger.SetField("Position", "")
                DatenEmpfänger.SetField("Einheit", "")
                DatenEmpfänger.SetField("InfoPreis", "")

                blnWeiterDrucken = (InStr(strBez, "<Seitenvorschub>", CompareMethod.Text) > 0)
            End While

        End If

        ' Both totals add GP, with DBNull counted as 0. They grow across calls, and the Blankett
        ' check below reads the total including this row.
        dblLaufendeSumme = dblLaufendeSumme + NotDBNull(objDruckRS("GP"), 0)
        dblGesamtSumme = dblGesamtSumme + NotDBNull(objDruckRS("GP"), 0)

        DatenEmpfänger.SetField("InfoPreis", RTrim$(objDruckRS("InfoPreis").ToString))
        DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objDruckRS("DruckEP").ToString))
        DatenEmpfänger.SetField("DruckGP", GetDruckPreis(objDruckRS("DruckGP").ToString))

        ' After the page-feed loop only the last part remains in strBez, so this final row carries
        ' the remaining text together with the prices.
        DatenEmpfänger.SetField("Bezeichnung", strBez)

        DatenEmpfänger.SetField("EP", NotDBNull(objDruckRS("EP"), 0))

        If DruckOhneEPGP Then
            ' With DruckOhneEPGP the numeric GP field is zeroed, while DruckGP above still carries
            ' the formatted price.
            DatenEmpfänger.SetField("GP", 0)
        Else
            DatenEmpfänger.SetField("GP", NotDBNull(objDruckRS("GP"), 0))
        End If

        If Left(objDruckRS("Controlstring"), 3) = "ZT_" Then
            DatenEmpfänger.SetField("Zeilentyp", Mid(objDruckRS("Controlstring"), 4, 200))
        Else
            DatenEmpfänger.SetField("Zeilentyp", "Position")
        End If

        ' aiAlsBlankettDrucken
        If AusgabeAlsBlankett Then
            ' ÜbertragUnterdrücken stays "Ja" as long as the overall sum so far is still 0, for
            ' example on leading rows without prices.
            DatenEmpfänger.SetField("ÜbertragUnterdrücken", IIf(dblGesamtSumme = 0, "Ja", "Nein"))
        End If

        ' 21.10.99 Material/Lohn unterscheiden
        m_blnMaterialLohnVorhanden = False
        ' The split happens only when the material or labour EP is non-zero. For package rows it
        ' happens only on the "{PaketEnde}" row, so a package gets its material and labour lines
        ' once, at its end.
        If blnMaterialLohnGetrennt And (NotDBNull(objDruckRS("DruckLohnEP"), 0) <> 0 Or NotDBNull(objDruckRS("DRUckMaterialEP"), 0) <> 0) And (objDruckRS("IsPaketPos") = 0 Or objDruckRS("ControlString") = "{PaketEnde}") Then

            ' The position is first printed without prices, and its material and labour lines
            ' follow. The prices are restored afterwards, so the closing DruckeZeileAbschließen
            ' call prints them on one more row.
            DatenEmpfänger.SetField("MLBezeichnung", "")
            DatenEmpfänger.SetField("MLPreis", "")


            DatenEmpfänger.SetField("DruckEP", "")
            DatenEmpfänger.SetField("DruckGP", "")
            DatenEmpfänger.SetField("EP", 0)
            DatenEmpfänger.SetField("GP", 0)
            DatenEmpfänger.SetField("InfoPreis", "")


            If Not m_blnNurGesamtzusammenstellung Then
                DatenEmpfänger.SetField("Zeilentyp", "Position")
            Else
                DatenEmpfänger.SetField("Zeilentyp", "$$$$")
            End If

            While DatenEmpfänger.LLPrintFields() = -998
                DatenEmpfänger.LLPrint()
            End While

            ''EP und GP DruckFelder leer setzen 3.1.2011
            DruckfelderLeerSetzen(DatenEmpfänger)

            If objDruckRS("DruckMaterialEP") <> 0 Then
                DatenEmpfänger.SetField("MLBezeichnung", ProgVars.AuftragMaterialText)
                ' The "#,##0.00" pattern uses the current culture, so 1234.5 becomes "1,234.50"
                ' with English settings. m_blnMaterialLohnVorhanden records that at least one
                ' material or labour line went out for this row.
                DatenEmpfänger.SetField("MLPreis", Format(NotDBNull(objDruckRS("DRUckMaterialEP"), 0), "#,##0.00"))
                m_blnMaterialLohnVorhanden = True
                While DatenEmpfänger.LLPrintFields() = -998
                    DatenEmpfänger.LLPrint()
                End While
            End If

            If objDruckRS("DruckLohnEP") <> 0 Then
                DatenEmpfänger.SetField("MLBezeichnung", ProgVars.AuftragLohnText)
                DatenEmpfänger.SetField("MLPreis", Format(NotDBNull(objDruckRS("DruckLohnEP"), 0), "#,##0.00"))
                m_blnMaterialLohnVorhanden = True
                While DatenEmpfänger.LLPrintFields() = -998
                    DatenEmpfänger.LLPrint()
                End While
            End If

            ' The ML fields are emptied before the prices return, so the closing row does not
            ' repeat the text of the labour line.
            DatenEmpfänger.SetField("MLBezeichnung", "")
            DatenEmpfänger.SetField("MLPreis", "")
            DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objDruckRS("DruckEP").ToString))
            DatenEmpfänger.SetField("DruckGP", GetDruckPreis(objDruckRS("DruckGP").ToString))
            DatenEmpfänger.SetField("EP", NotDBNull(objDruckRS("EP"), 0))
            DatenEmpfänger.SetField("GP", NotDBNull(objDruckRS("GP"), 0))
            DatenEmpfänger.SetField("InfoPreis", GetDruckPreis(objDruckRS("InfoPreis").ToString))
            DatenEmpfänger.SetField("Zeilentyp", "Position")

        End If

        LeereSeite = False

        ' Both branches end the row the same way. The only difference is that a normal position,
        ' or the end of a package, clears m_blnInPaket first, which lets DruckeZeileAbschließen
        ' add blank lines again.
        If objDruckRS("IsPaketPos") = False Or objDruckRS("ControlString") = "{PaketEnde}" Then
            m_blnInPaket = False
            DruckeZeileAbschließen(DatenEmpfänger)
        Else
            DruckeZeileAbschließen(DatenEmpfänger)
        End If

        'aktueller Zeilentyp wird gesetzt.
        m_strCurZeilentyp = "Position"

    End Sub


    ''' <summary>
    ''' Rechte Spaces von RTFText entfernen
    ''' </summary>
    ''' <param name="strW"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function RTF_RTrim(ByVal strW As String) As String
        ' The scan walks back from the last character to the last "}" and keeps the text up to
        ' that brace plus the one character after it. A non-empty input is expected to contain
        ' "}", because the scan has no other stop.
        If Len(strW) > 0 Then
            Dim lngP As Long
            lngP = Len(strW)
            While Mid$(strW, lngP, 1) <> "}"
                lngP = lngP - 1
            End While
            RTF_RTrim = Left$(strW, lngP + 1)
        Else
            RTF_RTrim = strW
        End If
    End Function

    ''' <summary>
    ''' Konvertiert einen RTF-Text in einen ANSI-Text
    ''' </summary>
    ''' <param name="S">RTF-Text</param>
    ''' <returns>ANSI-Text</returns>
    ''' <remarks></remarks>
    Public Shared Function RTFTextToANSI(ByVal S As String) As String
        ' RichTextBox does the RTF parsing: assigning Rtf and reading Text gives the text without
        ' formatting codes. Input that is not RTF is returned unchanged.
        Dim objRich As New RichTextBox

        ' Konvertieren eines 8-Bit RTF-Textes in ANSI
        If quatero.Basis.Datentypen.UtilString.IsRTFText(S) Then
            objRich.Rtf = S
            RTFTextToANSI = objRich.Text
        Else
            RTFTextToANSI = S
        End If

    End Function

    ''' <summary>
    ''' End-Hierarchie ausgeben
    ''' </summary>
    ''' <param name="objRow"></param>
    ''' <param name="DatenEmpfänger"></param>
    ''' <remarks></remarks>
    Public Sub HierarchieEndeAusgeben(ByVal objRow As DataRow, _
                                      ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger)
        'Ausgabe der letzen Zeile vor Verlassen der Hierarchie. Preisausgabe unterscheidet sich von Preisausgabe innerhalb der Hierarchie
        'Zwischensummenstriche.......


        Dim sglGP As Double

        'aktuelle Zeilentyp wird resetet
        m_strCurZeilentyp = ""

        ' With m_strCurZeilentyp reset to "" above, an earlier "Leerzeile" cannot suppress the
        ' blank-line check in DruckeZeileAbschließen for this end row.
        DatenEmpfänger.SetField("Position", objRow("Position"))
        DatenEmpfänger.SetField("Bezeichnung", ClearAfter(BezeichnungAufbauen(objRow), vbCrLf))
        ' End rows use GetMultiLineDruckPreis, which keeps non-numeric price text unchanged. Start
        ' rows use GetDruckPreis, which turns such text into a formatted zero.
        DatenEmpfänger.SetField("DruckEP", GetMultiLineDruckPreis(objRow("DruckEP").ToString))
        DatenEmpfänger.SetField("DruckGP", GetMultiLineDruckPreis(objRow("DruckGP")))
        DatenEmpfänger.SetField("EP", objRow("EP"))
        ' For the first-level end row with DruckOhneEPGP, GP is taken from the formatted DruckGP
        ' instead of the GP column. The value is converted back to a number and written with Str.
        If DruckOhneEPGP And objRow("ControlString") = "{EHStufe1}" Then

            'InfoPreis
            sglGP = GetDruckPreis(objRow("DruckGP"))
            'DruckpreisInfo auf 0 setzen
            DatenEmpfänger.SetField("GP", Str(sglGP))

        Else
            DatenEmpfänger.SetField("GP", objRow("GP"))
        End If
        DatenEmpfänger.SetField("EPUnterstreichen", "")
        ' End rows underline the GP column and draw the subtotal line, but leave the EP column
        ' without underlining.
        DatenEmpfänger.SetField("GPUnterstreichen", "Ja")
        DatenEmpfänger.SetField("ZWStrich", "Ja")
        DatenEmpfänger.SetField("InfoPreis", GetMultiLineDruckPreis(objRow("DruckGP")))


        'Setzt den Zeilentyp fuer die Strichunterlagung
        If Left(objRow("ControlString"), 8) = "{EHStufe" Then
            ' Choose is 1-based, so Zeilentyp 1 gives "EndTitel", 2 "EndLos", 3 "EndAbschnitt",
            ' and 4 or 5 "EndHauptabschnitt". Any other value yields Nothing, and the field
            ' becomes just "End".
            DatenEmpfänger.SetField("Zeilentyp", "End" & Choose(objRow("Zeilentyp"), "Titel", "Los", "Abschnitt", "Hauptabschnitt", "Hauptabschnitt"))
        End If

        'Setzt Material./Lohn Einzel
        If blnMaterialLohnGetrennt And (objRow("MaterialGP") <> 0 Or objRow("LohnGP") <> 0) Then
            ' When material and labour lines follow, the end row is printed directly instead of
            ' through DruckeZeileAbschließen. This way no blank lines separate it from those
            ' lines.
            While DatenEmpfänger.LLPrintFields() = -998
                DatenEmpfänger.LLPrint()
            End While
        Else
            DruckeZeileAbschließen(DatenEmpfänger)
        End If

        ''EP und GP DruckFelder leer setzen 3.1.2011
        DruckfelderLeerSetzen(DatenEmpfänger)

        ' Ausgabe Material/Lohn
        ' 21.10.99 wenn Material/Lohn getrennt ausgegeben werden soll
        m_blnMaterialLohnVorhanden = False
        ' End rows use the MaterialGP and LohnGP columns, whereas single positions use the
        ' DruckMaterialEP and DruckLohnEP values.
        If blnMaterialLohnGetrennt And (objRow("MaterialGP") <> 0 Or objRow("LohnGP") <> 0) Then
            If Not m_blnNurGesamtzusammenstellung Then
                DatenEmpfänger.SetField("Zeilentyp", "Position")
            Else
                DatenEmpfänger.SetField("Zeilentyp", "$$$$")
            End If

            DatenEmpfänger.SetField("InfoPreis", "")
            If objRow("MaterialGP") <> 0 Then
                DatenEmpfänger.SetField("MLBezeichnung", ProgVars.AuftragMaterialText
                )
                DatenEmpfänger.SetField("MLPreis", Format(objRow("MaterialGP"), "#,##0.00"))
                m_blnMaterialLohnVorhanden = True
                While DatenEmpfänger.LLPrintFields() = -998
                    DatenEmpfänger.LLPrint()
                End While
            End If
            If objRow("LohnGP") <> 0 Then
                DatenEmpfänger.SetField("MLBezeichnung", ProgVars.AuftragLohnText)
                DatenEmpfänger.SetField("MLPreis", Format(objRow("LohnGP"), "#,##0.00"))
                m_blnMaterialLohnVorhanden = True
                While DatenEmpfänger.LLPrintFields() = -998
                    DatenEmpfänger.LLPrint()
                End While
            End If
            DatenEmpfänger.SetField("MLBezeichnung", "")
            DatenEmpfänger.SetField("MLPreis", "")
            DatenEmpfänger.SetField("Zeilentyp", "Position")
            DruckeZeileAbschließen(DatenEmpfänger)
        End If
        'aktueller Zeilentyp wird gesetzt.......
        m_strCurZeilentyp = "Position"
        ' This call runs after either branch, so an end row passes through DruckeZeileAbschließen
        ' more than once.
        DruckeZeileAbschließen(DatenEmpfänger) '2009.549


    End Sub

    Public Sub HierarchiestufeAusgeben(ByVal objRow As DataRow, _
                                       ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger)


        'Ausgabe der Bezeichnung in der Hierarchie, Startposition der Hierarchiestufe

        DatenEmpfänger.SetField("Position", objRow("Position"))
        DatenEmpfänger.SetField("Bezeichnung", BezeichnungAufbauen(objRow))
        DatenEmpfänger.SetField("DruckEP", GetDruckPreis(objRow("DruckEP").ToString))
        DatenEmpfänger.SetField("DruckGP", GetDruckPreis(objRow("DruckGP").ToString))
        DatenEmpfänger.SetField("EP", objRow("EP"))
        DatenEmpfänger.SetField("GP", objRow("GP"))
        DatenEmpfänger.SetField("InfoPreis", objRow("InfoPreis"))

        ' Setzt den Zeilentyp fuer die Strichunterlagung
        If Left(objRow("ControlString"), 7) = "{HStufe" Then
            ' Only "{HStufe" rows get a "Beginn" type, so Zeilentyp 2 gives "BeginnLos".
            ' "{EHStufe" does not match because its second character is "E". Other rows keep
            ' whatever row type the receiver already holds.
            DatenEmpfänger.SetField("Zeilentyp", "Beginn" & Choose(objRow("Zeilentyp"), "Titel", "Los", "Abschnitt", "Hauptabschnitt", "Hauptabschnitt"))
        End If

        DruckeZeileAbschließen(DatenEmpfänger)
    End Sub

    ' ==> 703.121
    Public Sub DruckeZeileAbschließen(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger)

        ' 26.10.99 füllt Leerzeilen auf
        If DatenEmpfänger.AusgabeAlsLabel Then
            ' Label output prints each row once and returns, with no repeat loop, no field
            ' clearing and no blank lines.
            DatenEmpfänger.LLPrint()
            Exit Sub
        End If

        While DatenEmpfänger.LLPrintFields() = -998
            DatenEmpfänger.LLPrint()
        End While

        LeereSeite = False

        '2009.549
        'EP und GP DruckFelder leer setzen 3.1.2011
        DruckfelderLeerSetzen(DatenEmpfänger)

        ' Blank lines are added only outside packages, unless LeerzeilenAuchInPaket is set. They
        ' never follow another blank line, because a current row type of "Leerzeile" skips this
        ' block.
        If (Not m_blnInPaket Or LeerzeilenAuchInPaket) And Not LeereSeite Then
            ' 19.07.99 nie mehrere folgende Leerzeilen drucken
            ' 13.07.00 Leerzeilen auch im Paket möglich
            ' 03.01.02 Option LeerzeilenAuchInPaket geprüft

            If m_strCurZeilentyp <> "Leerzeile" Then
                If LeerzeilenZwischenPositionen > 0 And Not LeereSeite Then
                    If m_blnInPaket Then
                        ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, LeerzeilenZwischenPositionen & " Leerzeilen in einem paket ausgeben") '09.08.2011
                    End If

                    ' '//04 Es wurde eine Leerzeile bestimmt, dann ausgeben
                    DatenEmpfänger.SetField("Zeilentyp", "Leerzeile")
                    Dim intZL As Integer
                    ' Each blank line is one print of the row with type "Leerzeile". If a print
                    ' returns -998 the page is full: LLPrint starts the next page, LeereSeite is
                    ' set and Exit For drops the remaining blank lines, so a new page never starts
                    ' with blanks. For example, with 2 blank lines and room for one, the second
                    ' returns -998 and the loop stops.
                    For intZL = 1 To LeerzeilenZwischenPositionen
                        While DatenEmpfänger.LLPrintFields() = -998
                            DatenEmpfänger.LLPrint()
                            LeereSeite = True
                            Exit For
                        End While
                    Next

                    ' '//06 nachdem eine Leerzeile ausgegeben wurde, deren Zeilentyp leer setzen
                    DatenEmpfänger.SetField("Zeilentyp", "")
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' The description is built from Bez1 to Bez3 when Bez2 is filled, and from Bezeichnung
    ''' otherwise. Hierarchy rows call this for every row, whereas StdPosVerarbeiten calls it only
    ''' when Bez2 is filled.
    ''' </summary>
    Public Function BezeichnungAufbauen(ByVal objRs As DataRow) As String

        Dim strAufbau As String

        '09.01.02, aufgrund Probleme bei Berichtsteilausgabe Vergleich mit String.Empty nicht möglich
        If objRs("Bez2").ToString <> "" Then
            'Bezeichnung aufbauen wenn Bez2 ungleich "" ist
            '13.06.02, Änderung
            '12.09.06, weiter prüfen ob es sich um 16bit handelt, oder immer RTF als ANSI-Druck
            If RTFAlsANSIDrucken Then
                ' In ANSI mode, Bez1 is followed by CrLf before the RTF check and conversion. In
                ' the other mode Bez1 is taken as it is, with no separator.
                strAufbau = objRs("bez1").ToString & vbCrLf
                If IsRTFText(strAufbau) Then
                    strAufbau = RTFTextToANSI(strAufbau)
                End If
            Else
                strAufbau = objRs("bez1").ToString
            End If

            Dim lngB As Integer
            ' Bez2 and Bez3 are appended in order, and empty ones are skipped. Plain text gets a
            ' trailing vbCr. RTF is converted and followed by vbCr in ANSI mode, but appended raw
            ' without a separator otherwise. For example, in ANSI mode Bez1 "A", Bez2 "B" and an
            ' empty Bez3 give "A" & vbCrLf & "B" & vbCr.
            For lngB = 2 To 3
                If objRs("Bez" & lngB).ToString <> "" Then
                    If RTFAlsANSIDrucken Then
                        If IsRTFText(objRs("Bez" & lngB)) Then
                            strAufbau = strAufbau & RTFTextToANSI(objRs("Bez" & lngB)) & vbCr
                        Else
                            strAufbau = strAufbau & (objRs("Bez" & lngB)) & vbCr
                        End If
                    Else
                        If IsRTFText(objRs("Bez" & lngB)) Then
                            strAufbau = strAufbau & objRs("Bez" & lngB)
                        Else
                            strAufbau = strAufbau & (objRs("Bez" & lngB)) & vbCr
                        End If
                    End If
                End If
            Next

        Else
            ' Without Bez2, RTF in Bezeichnung is always converted to plain text here, regardless
            ' of RTFAlsANSIDrucken.
            If Left(objRs("Bezeichnung").ToString, 6) = "{\rtf1" Then
                strAufbau = RTFTextToANSI(objRs("Bezeichnung").ToString)
            Else
                strAufbau = objRs("Bezeichnung").ToString
            End If

        End If

        '13.06.02, Änderung
        If IsRTFText(strAufbau) Then

            '27.11.2007, wenn es sich um RTFText handelt und nur ein Zeilenumbruch dann muss dieser entfernt werden.
            '"\par }" & vbcrLF & "
            If Microsoft.VisualBasic.Right(strAufbau, 8) = "\par }" & vbCrLf Then
                ' This is the same trim of a trailing "\par }" plus CrLf as in StdPosVerarbeiten,
                ' applied to the assembled text.
                strAufbau = Left$(strAufbau, Len(strAufbau) - 8) & "}"
            End If
        End If

        BezeichnungAufbauen = strAufbau
    End Function

    Friend Overridable Function GetMultiLineDruckPreis(ByVal S As String) As String
        ' Erzeut einen Druckpreis, der bei Fehlern den ursprünglichen EP zurück gibt
        Try
            ' CDbl parses with the current culture. Text that is not a single number, such as a
            ' multi-line price, is returned exactly as it came.
            Return Format(CDbl(S), "#,##0.00")
        Catch ex As Exception
            Return S
        End Try

    End Function


    Friend Overridable Function GetDruckMenge(ByVal S As String) As String

        ' This overridable pass-through prints the quantity exactly as stored unless a subclass
        ' overrides it.
        Return S

    End Function

    Overridable Function GetDruckPreis(ByVal S As String) As String
        ' Erzeut einen Druckpreis, der bei Fehlern den ursprünglichen EP zurück gibt
        Try

            ' Commas become dots because Val reads only the dot as a decimal separator. Val stops
            ' at the first character it cannot read and gives 0 for text without a leading number.
            ' For example, "1234,5" becomes 1234.5 and shows as "1,234.50" with English settings,
            ' while "abc" gives "0.00".
            Return Format(Val(Replace(S, ",", ".")), "#,##0.00")
        Catch ex As Exception
            Return S
        End Try
    End Function

    Overridable Function GetDruckPreis(ByVal S As Double) As String
        ' Erzeut einen Druckpreis, der bei Fehlern den ursprünglichen EP zurück gibt
        Try
            ' This numeric overload serves callers that already hold a Double, and CStr is only
            ' its fallback.
            Return Format(S, "#,##0.00")
        Catch ex As Exception
            Return CStr(S)
        End Try
    End Function

End Class
