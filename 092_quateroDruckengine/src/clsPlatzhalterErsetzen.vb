' Fills placeholders in print texts, plain or RTF, and returns the finished text. Values reach the
' keyed collection objColWerte through the default indexer, PlatzhalterDateTime, the SetVariable
' overloads, AddDataSet and the DruckDatum setter, while the Lohn/Material amounts and SkontoSatz
' feed the discount markers. PlatzhalterErsetzen runs fixed passes in order: discount rates and
' amounts, several families of relative date expressions whose default formats come from the table
' Texte_Platzhalter over one SQL connection, the collected items in collection order, and finally
' arithmetic inside angle brackets through EvrovanEval, which has the database compute it.
' GetEnthalteneSkontoPlatzhalter and GetEnthalteneDatumPlatzhalter parse the same markers but only
' report them. Option Compare Text makes InStr, Replace and string = comparisons case-insensitive
' wherever no compare method is passed.
Option Compare Text
Imports System.Drawing
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen


Partial Public Class clsPlatzhalterErsetzen
    Inherits clsDruckDatenEmpfänger

    ''' <summary>
    ''' In RTF input PlatzhalterErsetzen turns this marker into the RTF page break "\page"; in
    ''' EvrovanEval the marker text ends the arithmetic scan instead of being evaluated.
    ''' </summary>
    Public Const cMarkerSeitenvorschub = "<Seitenvorschub>"
    ''' <summary>
    ''' Items whose placeholder equals this marker are skipped in the collection pass of
    ''' PlatzhalterErsetzen, so their value is not written into the text here.
    ''' </summary>
    Public Const cMarkerGiroCodeBarcode = "[GiroCode.2DBarcode]"

    ''' <summary>
    ''' Keys are "$" plus the placeholder text, and VB Collection keys compare case-insensitively;
    ''' the collection order is the order in which PlatzhalterErsetzen applies the items, and
    ''' replacing an item moves it to the end.
    ''' </summary>
    Private objColWerte As Collection 'mit Objekten clsPlatzhalterItem

    ''' <summary>
    ''' Backs CreateFileName; when True every date result of the date passes is run through
    ''' UtilString.MakeValidDirName before it is inserted.
    ''' </summary>
    Private blnFürVerzeichnisVorbereiten As Boolean
    ''' <summary>
    ''' Starts at today; DruckDatum is the base for the DruckDatum_… and Monatsanfang/Monatsende
    ''' expressions and for the §14b date.
    ''' </summary>
    Private datDruckdatum As Date = Date.Today

    ''' <summary>
    ''' Once a _SkontoFähig property is set, its flag makes the getter return the stored value
    ''' instead of following LohnBrutto or MaterialBrutto; nothing in this class clears the flags.
    ''' </summary>
    Private blnLohnSkontoFähigManuellGesetzt As Boolean = False
    Private blnMaterialSkontoFähigManuellGesetzt As Boolean = False
    Private dblLohnSkontoFähig As Double
    Private dblMaterialSkontoFähig As Double

    'brauchen wir, wenn die LohnPosition teilweise vor der ABRechnung berechnet wurde, und sich die SkontoSätze geändert haben
    Private dblLohnSkontoFähig_VorAB As Double
    ''' <summary>
    ''' Both _VorAB values are read only by the SkontoBetrag_Material_Gesamt and
    ''' SkontoBetrag_Lohn_Gesamt markers; unlike the current values they have no fallback and stay 0
    ''' until set.
    ''' </summary>
    Private dblMaterialSkontoFähig_VorAB As Double


    ''' <summary>
    ''' LohnBrutto plus MaterialBrutto is the gross sum from which every SkontoEndBetrag is
    ''' computed, and each one is the fallback for its _SkontoFähig property.
    ''' </summary>
    Public Property LohnBrutto As Double
    Public Property MaterialBrutto As Double

    ''' <summary>
    ''' Example: with LohnBrutto 500 and nothing set the getter returns 500; after setting 300 it
    ''' returns 300 even if LohnBrutto changes later.
    ''' </summary>
    Public Property LohnBrutto_SkontoFähig As Double
        Get
            If blnLohnSkontoFähigManuellGesetzt Then
                LohnBrutto_SkontoFähig = dblLohnSkontoFähig
            Else
                LohnBrutto_SkontoFähig = LohnBrutto
            End If
        End Get
        Set(ByVal value As Double)
            blnLohnSkontoFähigManuellGesetzt = True
            dblLohnSkontoFähig = value
        End Set
    End Property

    ''' <summary>
    ''' Plain storage without fallback, read by the Lohn_Gesamt marker.
    ''' </summary>
    Public Property LohnBrutto_SkontoFähig_VorAB As Double
        Get
            LohnBrutto_SkontoFähig_VorAB = dblLohnSkontoFähig_VorAB
        End Get
        Set(ByVal value As Double)
            dblLohnSkontoFähig_VorAB = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as LohnBrutto_SkontoFähig: follows MaterialBrutto until a value is set once.
    ''' </summary>
    Public Property MaterialBrutto_SkontoFähig As Double
        Get
            If blnMaterialSkontoFähigManuellGesetzt Then
                MaterialBrutto_SkontoFähig = dblMaterialSkontoFähig
            Else
                MaterialBrutto_SkontoFähig = MaterialBrutto
            End If
        End Get
        Set(ByVal value As Double)
            blnMaterialSkontoFähigManuellGesetzt = True
            dblMaterialSkontoFähig = value
        End Set
    End Property

    Public Property MaterialBrutto_SkontoFähig_VorAB As Double
        Get
            MaterialBrutto_SkontoFähig_VorAB = dblMaterialSkontoFähig_VorAB
        End Get
        Set(ByVal value As Double)
            dblMaterialSkontoFähig_VorAB = value
        End Set
    End Property

    ''' <summary>
    ''' A fraction, not a percent: 0.03 is shown as 3,00 and turned into the marker
    ''' &lt;SkontoSatz=3.00&gt; before parsing.
    ''' </summary>
    Public Property SkontoSatz As Double
    ''' <summary>
    ''' When True, date results become directory-name safe, for texts used as file or folder names.
    ''' </summary>
    Public Property CreateFileName As Boolean
        Get
            CreateFileName = blnFürVerzeichnisVorbereiten
        End Get
        Set(ByVal value As Boolean)
            blnFürVerzeichnisVorbereiten = value
        End Set
    End Property
    ''' <summary>
    ''' Besides storing the date, the setter rewrites [DRUCKDATUM], [YYYY], [YYYYMMDD], [YYMMDD],
    ''' [MM.YYYY] and [MM.YY], so these stay in step with the print date and move to the end of the
    ''' collection; all go through the String indexer and are stored as text.
    ''' </summary>
    Public Property DruckDatum As Date
        Get
            DruckDatum = datDruckdatum
        End Get
        Set(ByVal value As Date)
            datDruckdatum = value
            Me("[DRUCKDATUM]") = value
            Me("[YYYY]") = Format(value, "yyyy")
            Me("[YYYYMMDD]") = Format(value, "yyyyMMdd")
            Me("[YYMMDD]") = Format(value, "yyMMdd")
            Me("[MM.YYYY]") = Format(value, "MM.yyyy")
            Me("[MM.YY]") = Format(value, "MM.yy")
        End Set
    End Property

    ''' <summary>
    ''' Last write wins: an item with the same key is removed before the new one is added, which
    ''' also puts the new item last in the replacement order.
    ''' </summary>
    Public Sub AddPlatzhalterItem(ByVal Platzhalter As clsPlatzhalterItem)
        'Neuer Aufbau, Indexer mit drin...
        'Objekt Speichern in Collection
        On Error Resume Next
        ' Errors are suppressed only around the removal, so a failing Contains or Remove does not
        ' stop the add below.
        If objColWerte.Contains("$" & Platzhalter.Platzhalter) Then
            objColWerte.Remove("$" & Platzhalter.Platzhalter)
        End If
        On Error GoTo 0

        ' Runs with normal error handling again, so a failing Add raises to the caller.
        objColWerte.Add(Platzhalter, "$" & Platzhalter.Platzhalter)

    End Sub
    ''' <summary>
    ''' Get returns the stored value as String, or "" when the key is missing; Set wraps the value
    ''' in a new clsPlatzhalterItem. Because the property type is String, a date written through
    ''' here is stored as text and never reaches the date-format branch of PlatzhalterErsetzen.
    ''' </summary>
    Default Public Property Platzhalter(ByVal strPlatzhalter As String) As String
        Get
            If objColWerte.Contains("$" & strPlatzhalter) Then
                Dim c As clsPlatzhalterItem = objColWerte.Item("$" & strPlatzhalter)
                Platzhalter = c.Wert
            Else
                Platzhalter = ""
            End If
            Exit Property
        End Get
        Set(ByVal value As String)
            ' A fresh item per write, so no earlier item object is shared with the new value.
            Dim c As New clsPlatzhalterItem
            c.Platzhalter = strPlatzhalter
            c.Wert = value
            AddPlatzhalterItem(c)
        End Set
    End Property
    ''' <summary>
    ''' Stores a value typed Date, which routes the item to the date branch of PlatzhalterErsetzen,
    ''' where "&lt;Key,format&gt;" can choose the output format.
    ''' </summary>
    Public Property PlatzhalterDateTime(ByVal strPlatzhalter As String) As Date
        Get
            If objColWerte.Contains("$" & strPlatzhalter) Then
                Dim c As clsPlatzhalterItem = objColWerte.Item("$" & strPlatzhalter)
                PlatzhalterDateTime = c.Wert
            Else
                PlatzhalterDateTime = ""
            End If
            Exit Property
        End Get
        Set(ByVal value As Date)
            Dim c As New clsPlatzhalterItem
            c.Platzhalter = strPlatzhalter
            c.Wert = value
            AddPlatzhalterItem(c)

        End Set
    End Property

    ''' <summary>
    ''' Builds a SELECT of one field with the given criterion and returns the first row's value, or
    ''' "" when no row matches; used to read default date formats.
    ''' </summary>
    Private Function Dlookup(ByVal objCon As SqlClient.SqlConnection, ByVal Feld As String, ByVal Tabelle As String, ByVal Kriterium As String) As String
        Dim DS As DataSet
        ' The three parts are joined into the SQL text as given.
        DS = SqlConnect.OpenDataset(objCon, "SELECT " & Feld & " FROM " & Tabelle & " WHERE " & Kriterium)
        If DS.Tables(0).Rows.Count > 0 Then
            Return DS.Tables(0).Rows(0).Item(Feld)
        Else
            Return ""
        End If
    End Function
    'für Berechnung des Skontos
    Public Property BetragFürSkontoBerechnung As Double
    ''' <summary>
    ''' Fills discount placeholders in T and returns the result. A segment Sb starts at a
    ''' &lt;SkontoSatz=…&gt; or [SkontoSatz=…] marker, with the rest taken from
    ''' UtilString.CutBetweenChar using that marker as both delimiters; within it the rate is read
    ''' from the marker, SkontoBetrag, SkontoEndBetrag and the SkontoBetrag_… split markers are
    ''' filled, and the segment is written back into T. Without such a marker the whole text is one
    ''' segment using Me.SkontoSatz. The local SkontoSatz hides the property of the same name.
    ''' </summary>
    Public Function SkontoBeträgeNachTextAufbereiten(ByVal T As String) As String
        Dim Betrag As Double
        Dim I As Integer
        Dim K As String
        Dim SkontoSatz As Double

        Dim Sb As String
        Dim SbTxt As String
        Dim c1, Tx As String
        Dim Symbol1, Symbol2 As String
        Dim p1 As Int32

        Dim BrutSumme As Double

        Dim b As Boolean

        ' Gross sum used for every End amount; the line after the declarations rewrites a bare
        ' <SkontoSatz> as <SkontoSatz=3.00> for a rate of 0.03, with commas turned into dots so
        ' that Val can read it back.
        BrutSumme = MaterialBrutto + LohnBrutto

        'Skontosatz-Platzhalter umstellen, für Weiterverarbeitung
        T = Replace(T, "<SkontoSatz>", "<SkontoSatz=" & Replace(Format(Me.SkontoSatz * 100, "#,##0.00"), ",", ".") & ">")

        'suchen nach Platzhaltern <>-Klammern oder []-Klammern
        For j As Integer = 1 To 2
            ' Pass 1 handles markers in angle brackets, pass 2 the same markers in square
            ' brackets.
            Symbol1 = Choose(j, "<", "[")
            Symbol2 = Choose(j, ">", "]")
            p1 = InStr(T, Symbol1 & "SkontoSatz=")
            b = True
            ' b forces one pass even when there is no "SkontoSatz=" marker, so the else branch can
            ' fill markers with the configured rate; afterwards the loop runs while markers
            ' remain.
            Do Until p1 = 0 And Not b
                b = False
                If p1 > 0 Then
                    ' Sb starts with the marker, so offsets below are counted from 1 within Sb.
                    p1 = 1
                    ' The segment reaches from this marker to what CutBetweenChar returns, so the
                    ' amount markers belonging to this rate are filled with it.
                    Sb = Symbol1 & "SkontoSatz=" & UtilString.CutBetweenChar(T, Symbol1 & "SkontoSatz=", Symbol1 & "SkontoSatz=")

                    Tx = Sb

                    'Skontosatz-Platzhalter lesen
                    c1 = Mid(Tx, p1 + 12, InStr(p1, Tx, Symbol2) - p1 - 12)

                    ' "SkontoSatz=" is 11 characters plus the bracket, so the rate starts at
                    ' position 13. Example: "<SkontoSatz=3.00>" has ">" at 17, giving c1 = "3.00"
                    ' and SkontoSatz = 0.03; the marker is then replaced by the rate formatted
                    ' "0.00".
                    SkontoSatz = CDbl(Val(Replace(c1, ",", "."))) / 100

                    'Skontosatz-Platzhalter wieder schreiben
                    Tx = Replace(Tx, Symbol1 & "SkontoSatz=" & c1 & Symbol2, Format(SkontoSatz * 100, "0.00"))
                Else
                    'Skontosatz-Platzhalter wieder schreiben
                    T = Replace(T, Symbol1 & "SkontoSatz" & Symbol2, Format(Me.SkontoSatz * 100, "#,##0.00"))
                    ' No rate marker: the whole text is the segment and Me.SkontoSatz is used;
                    ' since Sb equals T, the write-back below replaces the whole text.
                    Tx = T
                    Sb = T
                    SkontoSatz = Me.SkontoSatz
                End If

                ' Base is BetragFürSkontoBerechnung, not the gross sum. Example: base 1000 at 0.03
                ' gives 30,00, and SkontoEndBetrag becomes BrutSumme − 30.
                Betrag = UtilDouble.SetNachkomma((BetragFürSkontoBerechnung * SkontoSatz), 2)

                'SkontoBetrag-Platzhalter scheiben
                SbTxt = ""
                ' SbTxt is cleared before the split loop that follows, which reads it.
                Tx = Replace(Tx, Symbol1 & "SkontoBetrag" & Symbol2, Format(Betrag, "#,##0.00"))

                'Nach Splittbetrag-Platzhalter suchen
                Tx = Replace(Tx, Symbol1 & "SkontoEndBetrag" & Symbol2, Format(BrutSumme - Betrag, "#,##0.00"))
                ' i = 1, 2 use the current discountable shares; i = 3, 4 use the _VorAB shares,
                ' for wage or material parts priced before an earlier partial invoice.
                For i = 1 To 4
                    ' K lacks the closing bracket, which is appended per test so one name serves
                    ' both bracket styles.
                    K = Symbol1 & "SkontoBetrag_" & Choose(i, "Material", "Lohn", "Material_Gesamt", "Lohn_Gesamt")
                    ' Conversion errors inside the split loop are ignored, so a failing step
                    ' leaves its marker as it stands.
                    On Error Resume Next
                    If InStr(Tx, K & Symbol2) > 0 Then 'SkontoSatzAufTeilbetrag_Material in Tx enthalten
                        SbTxt = ""
                        ' Example: MaterialBrutto_SkontoFähig 400 at 0.03 gives "12,00" for
                        ' SkontoBetrag_Material.
                        If i <= 2 Then
                            'Teilbetrag kürzen
                            SbTxt = Format(IIf(i = 1, Me.MaterialBrutto_SkontoFähig, Me.LohnBrutto_SkontoFähig) * SkontoSatz, "#,##0.00")
                        Else
                            'Alten Teilbetrag verwenden
                            SbTxt = Format(IIf(i = 3, Me.MaterialBrutto_SkontoFähig_VorAB, Me.LohnBrutto_SkontoFähig_VorAB) * SkontoSatz, "#,##0.00")
                        End If
                        Tx = Replace(Tx, K & Symbol2, SbTxt)
                    End If
                    ' The End variant gets BrutSumme minus the split amount when SbTxt holds a
                    ' number, otherwise BrutSumme itself.
                    If IsNumeric(SbTxt) Then
                        SbTxt = Format(BrutSumme - SbTxt, "#,##0.00")
                    Else
                        SbTxt = Format(BrutSumme, "#,##0.00")
                    End If
                    ' Inserts "End" after "Skonto": "<SkontoBetrag_Material" becomes
                    ' "<SkontoEndBetrag_Material"; this variant is replaced whether or not the
                    ' SkontoBetrag_ marker itself was in the segment.
                    Tx = Replace(Tx, Left(K, 7) & "End" & Mid(K, 8, 30) & Symbol2, SbTxt)
                    On Error GoTo 0
                Next 'SkontoBetrag_...

                ' Writes the processed segment back; the rate marker in it was replaced by a
                ' number, so each pass removes one marker from T.
                T = Replace(T, Sb, Tx)
                ' Rescans from the start of T for the next rate marker.
                p1 = InStr(T, Symbol1 & "SkontoSatz=")
            Loop
        Next
        Return T
    End Function

    ''' <summary>
    ''' Returns "" for empty input. Otherwise applies, in this order: page break for RTF, discount
    ''' markers, &lt;Datum and &lt;§14b_Datum, month start and end, next weekday, simple offsets and
    ''' times, collected items, and EvrovanEval. Longer prefixes are handled before shorter ones
    ''' that would also match them.
    ''' </summary>
    Public Function PlatzhalterErsetzen(ByVal strOrig As String) As String
        'Platzhalter ersetzen 

        Dim strRide As String, strDat As String, strFormat As String, dtDat As DateTime, strSuch As String
        Dim lngPos As Integer, lngPos2 As Integer
        Dim Itm As clsPlatzhalterItem
        Dim lng456 As Integer
        Dim intCnt As Integer, dtTemp As DateTime
        Dim strTemp As String
        Dim blnIsRTF As Boolean
        Dim con As SqlClient.SqlConnection

        ' Computed once; decides below whether items are replaced in a RichTextBox or directly in
        ' the string.
        blnIsRTF = UtilString.IsRTFText(strOrig)

        ' Empty input returns before any database connection is opened.
        If Not strOrig = "" Then
            'Begin Text Formatierung
            '<Datum_+ 20,dddd, dd.mm.jjjj>  20 Tage nach Druckdatum, und ausgegeben als Dienstag, 12.12.2003
            '<Datum_+ 30,dd.mm.jj>  30 Tage nach Druckdatum und ausgegeben als 12.12.2003
            '<Tagesdatum>


            con = New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
            ' This connection is shared by all Dlookup calls for default formats in the passes
            ' below.
            con.Open()

            strRide = strOrig

            If UtilString.IsRTFText(strOrig) Then
                ' Only in RTF does the page-break marker become the RTF control word; plain text
                ' keeps it.
                strRide = Replace(strRide, clsPlatzhalterErsetzen.cMarkerSeitenvorschub, "\page")
            End If


            'SkontoSatz and Skontobetrag etc ersetzen
            strRide = SkontoBeträgeNachTextAufbereiten(strRide)


            ' Choose returns Nothing for indexes beyond its list, and Nothing = "" is True in VB,
            ' so only two prefixes are processed.
            For intCnt = 1 To 4
                strSuch = Choose(intCnt, "<Datum", "<§14b_Datum", "")
                If Not strSuch = "" Then

                    lngPos = InStr(strRide, strSuch)
                    Do While lngPos > 0
                        'Format herausfinden
                        lngPos2 = InStr(lngPos + 1, strRide, ">")
                        ' Everything between the prefix and the next ">", e.g. ",dddd" for
                        ' "<Datum,dddd>".
                        strDat = Mid(strRide, lngPos + Len(strSuch), lngPos2 - lngPos - Len(strSuch))

                        If InStr(strDat, ",") > 0 Then
                            ' Text after the first comma is the .NET format, up to 100 characters.
                            strFormat = Mid(strDat, InStr(strDat, ",") + 1, 100)
                        Else
                            ' No inline format: the default stored for '<Datum>' in
                            ' Texte_Platzhalter is used.
                            strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='<Datum>'")
                            ' In .NET formats "m" means minutes and "M" months; the Binary check
                            ' triggers only on lowercase, so "dd.mm.yyyy" becomes "dd.MM.yyyy".
                            If InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                                strFormat = strFormat.Replace("m", "M")
                            End If
                        End If

                        Select Case intCnt
                            ' "<Datum…>" resolves to today, not to the print date.
                            Case 1 : dtTemp = Date.Today
                            Case 2
                                ' The last day of the year two years after the print year.
                                dtTemp = DateSerial(Year(Me.DruckDatum) + 2, 12, 31)
                        End Select

                        If blnFürVerzeichnisVorbereiten Then
                            ' String.Replace replaces every identical copy of the token at once.
                            strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(dtTemp, strFormat)))
                        Else
                            strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(dtTemp, strFormat))
                        End If
                        ' Searches on behind the prefix; the token there has already been
                        ' replaced.
                        lngPos = InStr(lngPos + strSuch.Length, strRide, strSuch)
                    Loop
                End If
            Next

            'Platzhalter "<"
            Dim Modus As Integer = 0
            Dim dtAddDay As Date
            ' The signed forms (1–4) are searched before the bare forms (5, 6), because the bare
            ' prefixes would also match the signed ones.
            For intCnt = 1 To 6
                lngPos = 1
                ' Starting point for the offset, set once per prefix before its matches are
                ' searched.
                dtAddDay = Me.DruckDatum
                strTemp = Choose(intCnt, "<DruckDatum_Monatsanfang+", "<DruckDatum_Monatsanfang-", "<DruckDatum_Monatsende+", "<DruckDatum_Monatsende-", "<DruckDatum_Monatsanfang", "<DruckDatum_Monatsende")
                Do While InStr(lngPos, strRide, strTemp) > 0
                    lngPos = InStr(lngPos, strRide, strTemp)
                    'Format herausfinden
                    lngPos2 = InStr(lngPos + 1, strRide, ">")
                    If intCnt < 5 Then
                        ' For signed forms the start moves back one character so the sign stays in
                        ' strDat. Example: "<DruckDatum_Monatsende-1m,MM.yyyy>" gives
                        ' "-1m,MM.yyyy", then format "MM.yyyy" and offset "-1m".
                        strDat = Mid(strRide, lngPos + Len(strTemp) - 1, lngPos2 - lngPos - Len(strTemp) + 1)
                    Else
                        ' Bare forms have no sign; an empty rest becomes "0" below, i.e. the print
                        ' month itself.
                        strDat = Mid(strRide, lngPos + Len(strTemp), lngPos2 - lngPos - Len(strTemp))
                    End If

                    If InStr(strDat, ",") > 0 Then
                        strFormat = Mid(strDat, InStr(strDat, ",") + 1, 100)
                        strDat = Left(strDat, InStr(strDat, ",") - 1)
                    Else
                        strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='<Datum>'")
                        If InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                            strFormat = strFormat.Replace("m", "M")
                        End If
                    End If

                    ' Suffix "m" counts months, "y" twelve months, otherwise days; under Option
                    ' Compare Text "M" and "Y" match as well.
                    If Right(strDat, 1) = "m" Then
                        Modus = 1
                        strDat = Left(strDat, strDat.Length - 1)
                    Else
                        If Right(strDat, 1) = "y" Then
                            Modus = 12
                            strDat = Left(strDat, strDat.Length - 1)
                        Else
                            Modus = 0
                        End If
                    End If

                    ' Empty offset means no shift, so IsNumeric passes.
                    If strDat = "" Then
                        strDat = "0"
                    End If

                    If IsNumeric(strDat) Then

                        If Modus > 0 Then
                            ' Example: "2y" gives Modus 12 and AddMonths(24).
                            dtAddDay = dtAddDay.AddMonths(CInt(Val(strDat) * Modus))
                        Else
                            dtAddDay = dtAddDay.AddDays(Val(strDat))
                        End If

                        ' Month start forms take day 1; month end forms go one month on, take day
                        ' 1 and step back a day, giving the last day of the original month,
                        ' whatever its length.
                        If intCnt <= 2 OrElse intCnt = 5 Then
                            dtAddDay = DateSerial(Year(dtAddDay), Month(dtAddDay), 1)
                        Else
                            ' Example: a date in month M, plus one month, day 1, minus one day is
                            ' the last day of M.
                            dtAddDay = dtAddDay.AddMonths(1)
                            dtAddDay = DateSerial(Year(dtAddDay), Month(dtAddDay), 1)
                            dtAddDay = dtAddDay.AddDays(-1)
                        End If
                        If blnFürVerzeichnisVorbereiten Then
                            strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(dtAddDay, strFormat)))
                        Else
                            strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(dtAddDay, strFormat))
                        End If
                    End If
                    ' Continues after this token; a token whose offset is not numeric stays in the
                    ' text.
                    lngPos = lngPos2
                Loop
            Next


            ' Weekday forms: each prefix gets the day abbreviations So…Sa after the underscore,
            ' and the computed date is moved forward to that weekday.
            For intCnt = 1 To 8
                strTemp = Choose(intCnt, "<DruckDatum_+", "<DruckDatum_-", "<DruckDatum_", "<Datum_+", "<Datum_-", "<Datum_", "<SkontoDatum_", "<ZahlDatum_")

                ' Default format key is the prefix without "_" plus ">", e.g. "<DruckDatum_+"
                ' looks up "<DruckDatum+>"; "h" becomes "H" for a 24-hour clock.
                strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='" & Replace(strTemp, "_", "") & ">'")
                If InStr(strFormat, "h", CompareMethod.Binary) > 0 Then
                    strFormat = strFormat.Replace("h", "H")
                End If
                If InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                    strFormat = strFormat.Replace("m", "M")
                End If

                For lng456 = 1 To 7

                    ' Example: "<DruckDatum_+" with lng456 = 2 searches "<DruckDatum_Mo+". Index 1
                    ' is Sunday, matching the default numbering of Weekday.
                    strSuch = Replace(strTemp, "_", "_" & Choose(lng456, "So", "Mo", "Di", "Mi", "Do", "Fr", "Sa"))
                    lngPos = 1
                    Do While InStr(lngPos, strRide, strSuch) > 0
                        lngPos = InStr(lngPos, strRide, strSuch)
                        lngPos2 = InStr(lngPos + 1, strRide, ">")
                        ' Offset and optional ",format" after the weekday part, e.g.
                        ' "14,dd.MM.yyyy".
                        strDat = Mid(strRide, lngPos + Len(strSuch), lngPos2 - lngPos - Len(strSuch))

                        If InStr(strDat, ",") > 0 Then
                            strFormat = Mid(strDat, InStr(strDat, ",") + 1, 100)
                            strDat = Left(strDat, InStr(strDat, ",") - 1)
                        Else
                            ' Looked up again per match because an earlier match with an inline
                            ' format overwrote strFormat.
                            strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='" & Replace(strTemp, "_", "") & ">'")
                            If InStr(strFormat, "h", CompareMethod.Binary) > 0 Then
                                strFormat = strFormat.Replace("h", "H")
                            End If
                            If InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                                strFormat = strFormat.Replace("m", "M")
                            End If

                        End If

                        'SuffixM und multiplikator
                        If Right(strDat, 1) = "m" Then
                            Modus = 1
                            strDat = Left(strDat, strDat.Length - 1)
                        Else
                            If Right(strDat, 1) = "y" Then
                                Modus = 12
                                strDat = Left(strDat, strDat.Length - 1)
                            Else
                                Modus = 0
                            End If
                        End If

                        'Datumszielberechnung
                        If IsNumeric(strDat) OrElse intCnt = 3 OrElse intCnt = 7 Then

                            ' Forms 3 (print date) and 7 (discount date) are accepted without a
                            ' numeric offset; the others need IsNumeric.
                            Select Case intCnt
                                Case 1, 2
                                    'aktuellesdatum + plusminustage
                                    If Modus > 0 Then
                                        ' Form 2 negates the offset. Example: "<DruckDatum_Fr+14>"
                                        ' is the print date plus 14 days, then moved on to the
                                        ' next Friday.
                                        dtDat = Me.DruckDatum.AddMonths((IIf(intCnt = 2, -1, 1) * Modus * Val(strDat)))
                                    Else
                                        dtDat = Me.DruckDatum.AddDays(IIf(intCnt = 2, -1, 1) * Val(strDat))
                                    End If
                                ' Any offset text is ignored here; only the weekday shift applies.
                                Case 3
                                    'aktuellesdatum(mit rechnungsdatum ersetzen) 
                                    'oder 14. tag
                                    dtDat = Me.DruckDatum
                                    'nächstes datum von mo-so
                                Case 4, 5
                                    If Modus > 0 Then
                                        dtDat = Date.Today.AddMonths((IIf(intCnt = 5, -1, 1) * Modus * Val(strDat)))
                                    Else
                                        dtDat = Date.Today.AddDays((IIf(intCnt = 5, -1, 1) * Val(strDat)))
                                    End If
                                Case 6
                                    'heutiges datum + plusminustage

                                    dtDat = Date.Today

                                ' Forms 7 and 8 read the stored value under "<Skontodatum>" or
                                ' "<ZahlDatum>" and convert it to a date.
                                Case 7
                                    Try
                                        ' A missing key yields "", whose conversion throws, so the
                                        ' catch falls back to today.
                                        dtDat = Me("<Skontodatum>")
                                    Catch ex As Exception
                                        dtDat = Date.Today
                                    End Try
                                    'skontodatum einsetzen
                                Case 8
                                    Try
                                        dtDat = Me("<ZahlDatum>")
                                    Catch ex As Exception
                                        dtDat = Date.Today
                                    End Try
                                    'zahlungsdatum einsetzen
                            End Select
                            'dtDat auf "nächste" DayOfWeek setzen
                            If Not lng456 = Weekday(dtDat) Then
                                ' Moves forward to the target weekday; the same weekday means no
                                ' shift. Example: a Thursday (5) and target Mo (2): 2 < 5, so 7 −
                                ' 5 + 2 = 4 days on, a Monday; target Sa (7) gives 2 days.
                                If lng456 > Weekday(dtDat) Then
                                    dtDat = DateAdd(DateInterval.Day, lng456 - Weekday(dtDat), dtDat)
                                Else
                                    dtDat = DateAdd(DateInterval.Day, 7 - Weekday(dtDat) + lng456, dtDat)
                                End If
                            End If

                            ' Replaces every copy of the token, directory-safe when CreateFileName
                            ' is set.
                            If blnFürVerzeichnisVorbereiten Then
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(dtDat, strFormat)))
                            Else
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(dtDat, strFormat))
                            End If

                        End If
                        ' Searches on after this token; unparsed tokens stay in the text.
                        lngPos = lngPos2
                    Loop
                Next
            Next

            ' Simple offsets and times. Under Option Compare Text "<Druckdatum" also matches
            ' "<DruckDatum", so it comes last, after the signed forms.
            For intCnt = 1 To 8
                strSuch = Choose(intCnt, "<DruckDatum+", "<DruckDatum-", "<Datum+", "<Datum-", "<Datum ", "<Uhrzeit", "<Zeit", "<Druckdatum")
                ' Default format per prefix; "h" becomes "H" for a 24-hour clock.
                strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='" & strSuch & ">'")
                If InStr(strFormat, "h", CompareMethod.Binary) > 0 Then
                    strFormat = strFormat.Replace("h", "H")
                End If
                ' Only the first five date forms turn "m" into "M"; <Uhrzeit, <Zeit and
                ' <Druckdatum keep "m" as minutes.
                If intCnt < 6 AndAlso InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                    strFormat = strFormat.Replace("m", "M")
                End If

                lngPos = 1
                Do While InStr(lngPos, strRide, strSuch) > 0

                    lngPos = InStr(lngPos, strRide, strSuch)
                    lngPos2 = InStr(lngPos + 1, strRide, ">")
                    ' Example: "<DruckDatum+14,dd.MM.yyyy>" gives strDat "14" and format
                    ' "dd.MM.yyyy", so the print date plus 14 days.
                    strDat = Mid(strRide, lngPos + Len(strSuch), lngPos2 - lngPos - Len(strSuch))

                    If InStr(strDat, ",") > 0 Then
                        strFormat = Mid(strDat, InStr(strDat, ",") + 1, 100)
                        strDat = Left(strDat, InStr(strDat, ",") - 1)
                    Else
                        strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='" & strSuch & ">'")

                        If InStr(strFormat, "h", CompareMethod.Binary) > 0 Then
                            strFormat = strFormat.Replace("h", "H")
                        End If
                        If intCnt < 6 AndAlso InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                            strFormat = strFormat.Replace("m", "M")
                        End If

                    End If

                    'SuffixM und multiplikator
                    If Right(strDat, 1) = "m" Then
                        Modus = 1
                        strDat = Left(strDat, strDat.Length - 1)
                    Else
                        If Right(strDat, 1) = "y" Then
                            Modus = 12
                            strDat = Left(strDat, strDat.Length - 1)
                        Else
                            Modus = 0
                        End If
                    End If

                    ' Forms 5–8 need no number; forms 1–4 need a numeric offset after the suffix
                    ' is removed.
                    If IsNumeric(strDat) OrElse intCnt > 4 Then
                        If blnFürVerzeichnisVorbereiten Then
                            ' 1 and 2 are the print date plus or minus the offset, 3 and 4 today
                            ' plus or minus, 5 today, 6 and 7 the current time, 8 the print date;
                            ' "2y" means 24 months.
                            If intCnt = 1 Then
                                If Modus > 0 Then
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Me.DruckDatum.AddMonths(Modus * Val(strDat)), strFormat)))
                                Else
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Me.DruckDatum.AddDays(Val(strDat)), strFormat)))
                                End If
                            ElseIf intCnt = 2 Then
                                If Modus > 0 Then
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Me.DruckDatum.AddMonths(-Modus * Val(strDat)), strFormat)))
                                Else
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Me.DruckDatum.AddDays(-Val(strDat)), strFormat)))
                                End If
                            ElseIf intCnt <= 4 Then
                                If Modus > 0 Then
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Date.Today.AddMonths(IIf(intCnt = 4, -1, 1) * Modus * Val(strDat)), strFormat)))
                                Else
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Date.Today.AddDays(IIf(intCnt = 4, -1, 1) * Val(strDat)), strFormat)))
                                End If
                            ElseIf intCnt = 5 Then
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Date.Today, strFormat)))
                            ElseIf intCnt = 6 OrElse intCnt = 7 Then
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Date.Now, strFormat)))
                            ElseIf intCnt = 8 Then
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), UtilString.MakeValidDirName(Format(Me.DruckDatum, strFormat)))
                            End If
                        Else
                            ' Same cases as above, formatted directly without directory-name
                            ' cleanup.
                            If intCnt = 1 Then
                                If Modus > 0 Then
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Me.DruckDatum.AddMonths(Modus * Val(strDat)), strFormat))
                                Else
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Me.DruckDatum.AddDays(Val(strDat)), strFormat))
                                End If
                            ElseIf intCnt = 2 Then
                                If Modus > 0 Then
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Me.DruckDatum.AddMonths(-Modus * Val(strDat)), strFormat))
                                Else
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Me.DruckDatum.AddDays(-Val(strDat)), strFormat))
                                End If
                            ElseIf intCnt <= 4 Then
                                If Modus > 0 Then
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Date.Today.AddMonths(IIf(intCnt = 4, -1, 1) * Modus * Val(strDat)), strFormat))
                                Else
                                    strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Date.Today.AddDays(IIf(intCnt = 4, -1, 1) * Val(strDat)), strFormat))
                                End If
                            ElseIf intCnt = 5 Then
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Date.Today, strFormat))
                            ElseIf intCnt = 6 OrElse intCnt = 7 Then
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Date.Now, strFormat))
                            ElseIf intCnt = 8 Then
                                strRide = strRide.Replace(Mid(strRide, lngPos, lngPos2 - lngPos + 1), Format(Me.DruckDatum, strFormat))
                            End If
                        End If

                    End If
                    ' Continues after this token; when no ">" follows, lngPos2 is 0 and the search
                    ' restarts from the beginning.
                    lngPos = lngPos2
                Loop
            Next

            ' Closes the connection after the date passes.
            con.Close()

            Dim rb As RichTextBox
            Dim SkontoPosition As Integer
            Dim strEnd As String

            strEnd = ">"

            ' In RTF the text is loaded into a RichTextBox so placeholders are found in the
            ' visible text and replaced through the selection, which keeps the RTF formatting
            ' codes intact.
            If blnIsRTF Then
                rb = New RichTextBox
                rb.Rtf = strRide
            End If

            ' Items are applied in collection order, i.e. in the order they were last added or
            ' replaced.
            For Each Itm In objColWerte
                With Itm
                    ' Empty placeholders and the GiroCode marker are left untouched.
                    If Not .Platzhalter = "" AndAlso Not .Platzhalter = cMarkerGiroCodeBarcode Then
                        ' Date-valued items, set through PlatzhalterDateTime or a Date SetVariable
                        ' overload, accept an inline format.
                        If Not .Wert Is Nothing AndAlso .Wert.GetType Is GetType(Date) Then

                            ' Drops the closing bracket so "<Skontodatum>" also matches
                            ' "<Skontodatum,dd.MM.yy>", whose format then wins.
                            strSuch = Left(.Platzhalter, .Platzhalter.Length - 1)

                            ' The closing bracket to search for follows the opening bracket of the
                            ' placeholder.
                            If Left(strSuch, 1) = "[" Then
                                strEnd = "]"
                            Else
                                strEnd = ">"
                            End If

                            If blnIsRTF Then
                                ' Searched in the plain text of the box, case-insensitively under
                                ' Option Compare Text.
                                SkontoPosition = InStr(rb.Text, strSuch)

                                Do While SkontoPosition > 0
                                    lngPos2 = InStr(SkontoPosition + 1, rb.Text, strEnd)
                                    If SkontoPosition > 0 AndAlso lngPos2 > SkontoPosition Then
                                        ' Text between the name and the closing bracket; a leading
                                        ' comma starts the format.
                                        strDat = Mid(rb.Text, SkontoPosition + Len(strSuch), lngPos2 - SkontoPosition - Len(strSuch))
                                        If InStr(strDat, ",") > 0 Then
                                            strFormat = Mid(strDat, InStr(strDat, ",") + 1, 100)
                                            strDat = Left(strDat, InStr(strDat, ",") - 1)
                                        Else
                                            ' Without an inline format the '<Datum>' default is
                                            ' used, with "h"→"H" and "m"→"M".
                                            strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='<Datum>'")

                                            If InStr(strFormat, "h", CompareMethod.Binary) > 0 Then
                                                strFormat = strFormat.Replace("h", "H")
                                            End If
                                            If InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                                                strFormat = strFormat.Replace("m", "M")
                                            End If


                                        End If

                                        ' Converts 1-based positions to a 0-based selection.
                                        ' Example: a token from position 5 to its bracket at 18
                                        ' gives start 4 and length 18 − 4 = 14, covering 5..18.
                                        rb.SelectionStart = SkontoPosition - 1
                                        rb.SelectionLength = lngPos2 - (SkontoPosition - 1)

                                        ' Replacing the selection keeps the surrounding RTF
                                        ' formatting.
                                        rb.SelectedText = Format(CDate(.Wert), strFormat)
                                    End If
                                    ' Searches on from one character after the start of this
                                    ' match.
                                    SkontoPosition = InStr(SkontoPosition + 1, rb.Text, strSuch)
                                Loop
                            Else

                                ' Plain text: the same parsing, with String.Replace on the whole
                                ' token.
                                SkontoPosition = InStr(strRide, strSuch)

                                Do While SkontoPosition > 0
                                    lngPos2 = InStr(SkontoPosition + 1, strRide, strEnd)

                                    If SkontoPosition > 0 AndAlso lngPos2 > SkontoPosition Then
                                        strDat = Mid(strRide, SkontoPosition + Len(strSuch), lngPos2 - SkontoPosition - Len(strSuch))
                                        If InStr(strDat, ",") > 0 Then
                                            strFormat = Mid(strDat, InStr(strDat, ",") + 1, 100)
                                            strDat = Left(strDat, InStr(strDat, ",") - 1)
                                        Else
                                            strFormat = Dlookup(con, "Format", "Texte_Platzhalter", "Platzhalter='<Datum>'")

                                            If InStr(strFormat, "h", CompareMethod.Binary) > 0 Then
                                                strFormat = strFormat.Replace("h", "H")
                                            End If
                                            If InStr(strFormat, "m", CompareMethod.Binary) > 0 Then
                                                strFormat = strFormat.Replace("m", "M")
                                            End If
                                        End If

                                        ' Replaces every identical copy of the token with the
                                        ' formatted date.
                                        strRide = strRide.Replace(Mid(strRide, SkontoPosition, lngPos2 - SkontoPosition + 1), Format(.Wert, strFormat))
                                    End If
                                    SkontoPosition = InStr(SkontoPosition + 1, strRide, strSuch)
                                Loop
                            End If

                        Else

                            ' RTF and a value that is not a date: repeatedly replaces the first
                            ' case-insensitive occurrence of the placeholder, or of its
                            ' alternative spelling, until neither is found.
                            If blnIsRTF Then
                                Do
                                    ' Each pass takes the first occurrence in the current text.
                                    SkontoPosition = InStr(rb.Text, .Platzhalter, CompareMethod.Text)
                                    If SkontoPosition > 0 Then
                                        rb.SelectionStart = SkontoPosition - 1
                                        rb.SelectionLength = .Platzhalter.Length
                                        rb.SelectedText = .Wert
                                    Else
                                        ' The alternative spelling is searched only when the main
                                        ' one is no longer found.
                                        SkontoPosition = InStr(rb.Text, .PlatzhalterAlternativ, CompareMethod.Text)
                                        If SkontoPosition > 0 Then
                                            rb.SelectionStart = SkontoPosition - 1
                                            rb.SelectionLength = .PlatzhalterAlternativ.Length
                                            rb.SelectedText = .Wert
                                        End If
                                    End If


                                Loop Until SkontoPosition = 0
                            Else
                                ' Plain text: the item performs the replacement itself and gets
                                ' the directory flag.
                                strRide = .PlatzhalterErsetzen(strRide, blnFürVerzeichnisVorbereiten)
                            End If
                        End If
                    End If
                End With

            Next

            ' Takes the changed RTF back from the box.
            If blnIsRTF Then strRide = rb.Rtf

            ' Arithmetic comes last, so it sees values already filled in. Example: "<12,5*2>"
            ' becomes 25 formatted "#,##0.00".
            Return EvrovanEval(strRide)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Lists every &lt;SkontoSatz=…&gt; marker with its rate and amounts, without changing AText.
    ''' Unlike SkontoBeträgeNachTextAufbereiten, the base is the discountable sum and only angle
    ''' brackets are searched.
    ''' </summary>
    Public Function GetEnthalteneSkontoPlatzhalter(ByRef AText As String) As List(Of Interfaces.clsSkontoTeilbetrag)

        Dim a As Interfaces.clsSkontoTeilbetrag

        Dim Txt As String
        Dim pTxt As Integer

        Dim reSkontoSatz As Double
        Dim reSkontoBasisBetrag As Double
        Dim reSkontoBasisBrutoBetrag As Double

        Dim StrSkontosatz As String

        Txt = AText

        ' Base for the discount amount is the discountable material plus wage; the End amount
        ' subtracts from the full gross.
        reSkontoBasisBetrag = MaterialBrutto_SkontoFähig + LohnBrutto_SkontoFähig
        reSkontoBasisBrutoBetrag = MaterialBrutto + LohnBrutto


        Dim Collection As New ObjectModel.Collection(Of Interfaces.clsSkontoTeilbetrag)

        'Skontosatz-Platzhalter umstellen, für weitere Berechnung
        Txt = Replace(Txt, "<SkontoSatz>", "<SkontoSatz=" & Replace(Format(Me.SkontoSatz * 100, "#,##0.00"), ",", ".") & ">")
        ' The bare <SkontoSatz> was rewritten in the local copy only, so PosInString counts
        ' positions in that copy, not in AText.
        pTxt = InStr(Txt, "<SkontoSatz=")


        Do Until pTxt = 0
            a = New Interfaces.clsSkontoTeilbetrag

            a.PosInString = pTxt
            ' The whole marker including both brackets.
            a.Platzhalter = Mid(Txt, pTxt, InStr(pTxt + 1, Txt, ">") - pTxt + 1)

            'Skontosatz-Platzhalter lesen
            StrSkontosatz = Mid(Txt, pTxt + 12, InStr(pTxt + 10, Txt, ">") - pTxt - 12)
            ' The rate stays in percent here. Example: "<SkontoSatz=2.5>" at position 1 has ">" at
            ' 16, so the length is 16 − 1 − 12 = 3 and the text is "2.5".
            reSkontoSatz = CDbl(Val(Replace(StrSkontosatz, ",", ".")))

            Collection.Add(a)
            With a
                .SkontoSatz = reSkontoSatz
                .SkontoBasisbetrag = reSkontoBasisBetrag
                ' Example: base 800 at 2.5 gives 800 × 2.5 / 100 = 20,00, and the End amount is
                ' gross minus 20.
                .SkontoBetrag = UtilDouble.SetNachkomma(reSkontoBasisBetrag * reSkontoSatz / 100, 2)
                .SkontoEndBetrag = reSkontoBasisBrutoBetrag - .SkontoBetrag
                .RechnungDatum = Me.DruckDatum
            End With

            ' Searches on behind the prefix of this marker.
            pTxt = InStr(pTxt + 12, Txt, "<SkontoSatz=")
        Loop

        Return Collection.ToList

    End Function

    ''' <summary>
    ''' Reports the date expressions in T with their target dates, sorted by position, without
    ''' replacing anything; it repeats the computation of the replacement passes. The format after a
    ''' comma is dropped, and positions refer to T as given.
    ''' </summary>
    Public Function GetEnthalteneDatumPlatzhalter(ByRef T As String) As List(Of Interfaces.clsDatumPlatzhalter)
        Dim strRide As String, strDat As String, strSuch As String
        Dim lngPos As Integer, lngPos2 As Integer
        Dim lng456 As Integer
        Dim intCnt As Integer, dtTemp As DateTime
        Dim strTemp As String

        Dim PlatzhalterItem As Interfaces.clsDatumPlatzhalter

        Dim Collection As New ObjectModel.Collection(Of Interfaces.clsDatumPlatzhalter)

        strRide = T


        'Platzhalter "<"
        Dim Modus As Integer = 0
        Dim dtAddDay As Date
        ' Only the signed month start and end forms are collected here.
        For intCnt = 1 To 4
            lngPos = 1
            dtAddDay = Me.DruckDatum
            strTemp = Choose(intCnt, "<DruckDatum_Monatsanfang+", "<DruckDatum_Monatsanfang-", "<DruckDatum_Monatsende+", "<DruckDatum_Monatsende-")

            Do While InStr(lngPos, strRide, strTemp) > 0
                lngPos = InStr(lngPos, strRide, strTemp)
                'Format herausfinden
                lngPos2 = InStr(lngPos + 1, strRide, ">")

                ' The sign stays in strDat, as in PlatzhalterErsetzen.
                strDat = Mid(strRide, lngPos + Len(strTemp) - 1, lngPos2 - lngPos - Len(strTemp) + 1)

                If InStr(strDat, ",") > 0 Then
                    ' The inline format is cut off; only the offset matters here.
                    strDat = Left(strDat, InStr(strDat, ",") - 1)
                End If

                If Right(strDat, 1) = "m" Then
                    Modus = 1
                    strDat = Left(strDat, strDat.Length - 1)
                Else
                    If Right(strDat, 1) = "y" Then
                        Modus = 12
                        strDat = Left(strDat, strDat.Length - 1)
                    Else
                        Modus = 0
                    End If
                End If

                If IsNumeric(strDat) Then

                    If Modus > 0 Then
                        dtAddDay = dtAddDay.AddMonths(Modus * Val(strDat))
                    Else
                        dtAddDay = dtAddDay.AddDays(Val(strDat))
                    End If

                    If intCnt <= 2 Then
                        dtAddDay = DateSerial(Year(dtAddDay), Month(dtAddDay), 1)
                    Else
                        dtAddDay = dtAddDay.AddMonths(1)
                        dtAddDay = DateSerial(Year(dtAddDay), Month(dtAddDay), 1)
                        dtAddDay = dtAddDay.AddDays(-1)
                    End If

                    PlatzhalterItem = New Interfaces.clsDatumPlatzhalter
                    With PlatzhalterItem
                        .Platzhalter = Mid(strRide, lngPos, lngPos2 - lngPos + 1)
                        .Zieldatum = dtAddDay
                        .PosInString = lngPos
                        .RechnungDatum = DruckDatum
                    End With

                    Collection.Add(PlatzhalterItem)
                End If
                ' Nothing is replaced here, so the search moves on by the length of the prefix.
                lngPos = lngPos + strTemp.Length

            Loop
        Next

        'Platzhalter "_"
        For intCnt = 1 To 8
            ' Same eight prefixes and weekday expansion as in PlatzhalterErsetzen.
            strTemp = Choose(intCnt, "<DruckDatum_+", "<DruckDatum_-", "<DruckDatum_", "<Datum_+", "<Datum_-", "<Datum_", "<SkontoDatum_", "<ZahlDatum_")

            For lng456 = 1 To 7

                ' Example: "<Datum_-" with lng456 = 6 searches "<Datum_Fr-".
                strSuch = Replace(strTemp, "_", "_" & Choose(lng456, "So", "Mo", "Di", "Mi", "Do", "Fr", "Sa"))
                lngPos = 1
                Do While InStr(lngPos, strRide, strSuch) > 0
                    lngPos = InStr(lngPos, strRide, strSuch)
                    lngPos2 = InStr(lngPos + 1, strRide, ">")
                    strDat = Mid(strRide, lngPos + Len(strSuch), lngPos2 - lngPos - Len(strSuch))

                    If InStr(strDat, ",") > 0 Then
                        strDat = Left(strDat, InStr(strDat, ",") - 1)
                    End If

                    'SuffixM und multiplikator
                    If Right(strDat, 1) = "m" Then
                        Modus = 1
                        strDat = Left(strDat, strDat.Length - 1)
                    Else
                        If Right(strDat, 1) = "y" Then
                            Modus = 12
                            strDat = Left(strDat, strDat.Length - 1)
                        Else
                            Modus = 0
                        End If
                    End If

                    'Datumszielberechnung
                    If IsNumeric(strDat) OrElse intCnt = 3 OrElse intCnt = 7 Then

                        ' Same date cases as the replacement pass: print date or today plus or
                        ' minus, discount or payment date with a fallback to today.
                        Select Case intCnt
                            Case 1, 2
                                'aktuellesdatum + plusminustage
                                If Modus > 0 Then
                                    dtTemp = Me.DruckDatum.AddMonths((IIf(intCnt = 2, -1, 1) * Modus * Val(strDat)))
                                Else
                                    dtTemp = Me.DruckDatum.AddDays(IIf(intCnt = 2, -1, 1) * Val(strDat))
                                End If
                            Case 3
                                'aktuellesdatum(mit rechnungsdatum ersetzen) 
                                'oder 14. tag
                                dtTemp = Me.DruckDatum
                                'nächstes datum von mo-so
                            Case 4, 5
                                If Modus > 0 Then
                                    dtTemp = Date.Today.AddMonths((IIf(intCnt = 5, -1, 1) * Modus * Val(strDat)))
                                Else
                                    dtTemp = Date.Today.AddDays((IIf(intCnt = 5, -1, 1) * Val(strDat)))
                                End If
                            Case 6
                                'heutiges datum + plusminustage

                                dtTemp = Date.Today

                            Case 7
                                Try
                                    dtTemp = Me("<Skontodatum>")
                                Catch ex As Exception
                                    dtTemp = Date.Today
                                End Try
                                'skontodatum einsetzen
                            Case 8
                                Try
                                    dtTemp = Me("<ZahlDatum>")
                                Catch ex As Exception
                                    dtTemp = Date.Today
                                End Try
                                'zahlungsdatum einsetzen
                        End Select
                        'dtTemp auf "nächste" DayOfWeek setzen
                        If Not lng456 = Weekday(dtTemp) Then
                            If lng456 > Weekday(dtTemp) Then
                                dtTemp = DateAdd(DateInterval.Day, lng456 - Weekday(dtTemp), dtTemp)
                            Else
                                dtTemp = DateAdd(DateInterval.Day, 7 - Weekday(dtTemp) + lng456, dtTemp)
                            End If
                        End If

                        'Collection hinzufügen


                        PlatzhalterItem = New Interfaces.clsDatumPlatzhalter
                        ' Records the token text, target date, position and print date as the
                        ' invoice date.
                        With PlatzhalterItem
                            .Platzhalter = Mid(strRide, lngPos, lngPos2 - lngPos + 1)
                            .Zieldatum = dtTemp
                            .PosInString = lngPos
                            .RechnungDatum = DruckDatum
                        End With

                        Collection.Add(PlatzhalterItem)

                    End If
                    ' Continues after the closing bracket of this token.
                    lngPos = lngPos2
                Loop
            Next
        Next

        ' Simple offsets as in the replacement pass; time placeholders are not collected.
        For intCnt = 1 To 5
            strSuch = Choose(intCnt, "<DruckDatum+", "<DruckDatum-", "<Datum+", "<Datum-", "<Datum ")

            lngPos = 1
            Do While InStr(lngPos, strRide, strSuch) > 0
                lngPos = InStr(lngPos, strRide, strSuch)
                'Format herausfinden
                lngPos2 = InStr(lngPos + 1, strRide, ">")

                strDat = Mid(strRide, lngPos + Len(strSuch), lngPos2 - lngPos - Len(strSuch))

                If InStr(strDat, ",") > 0 Then
                    strDat = Left(strDat, InStr(strDat, ",") - 1)
                End If

                'SuffixM und multiplikator
                If Right(strDat, 1) = "m" Then
                    Modus = 1
                    strDat = Left(strDat, strDat.Length - 1)
                Else
                    If Right(strDat, 1) = "y" Then
                        Modus = 12
                        strDat = Left(strDat, strDat.Length - 1)
                    Else
                        Modus = 0
                    End If
                End If

                ' The item is added before its date is set; form 5 ("<Datum ") gets today without
                ' an offset.
                If IsNumeric(strDat) OrElse intCnt > 4 Then
                    PlatzhalterItem = New Interfaces.clsDatumPlatzhalter
                    With PlatzhalterItem
                        .Platzhalter = Mid(strRide, lngPos, lngPos2 - lngPos + 1)
                        .PosInString = lngPos
                        .RechnungDatum = DruckDatum
                    End With
                    Collection.Add(PlatzhalterItem)

                    If intCnt = 1 Then
                        If Modus > 0 Then
                            PlatzhalterItem.Zieldatum = Me.DruckDatum.AddMonths(Modus * Val(strDat))
                        Else
                            PlatzhalterItem.Zieldatum = Me.DruckDatum.AddDays(Val(strDat))

                        End If

                    ElseIf intCnt = 2 Then
                        If Modus > 0 Then
                            PlatzhalterItem.Zieldatum = Me.DruckDatum.AddMonths(-Modus * Val(strDat))
                        Else
                            PlatzhalterItem.Zieldatum = Me.DruckDatum.AddDays(-Val(strDat))
                        End If

                    ElseIf intCnt <= 4 Then
                        If Modus > 0 Then
                            PlatzhalterItem.Zieldatum = Date.Today.AddMonths(IIf(intCnt = 4, -1, 1) * Modus * Val(strDat))
                        Else
                            PlatzhalterItem.Zieldatum = Date.Today.AddDays(IIf(intCnt = 4, -1, 1) * Val(strDat))
                        End If


                    ElseIf intCnt = 5 Then
                        PlatzhalterItem.Zieldatum = Date.Today

                    End If


                End If
                lngPos = lngPos2
            Loop
        Next

        Dim ColResult As IOrderedEnumerable(Of Interfaces.clsDatumPlatzhalter)
        ' LINQ Order By is stable, so entries with equal positions keep the order in which the
        ' passes found them.
        ColResult = From s In Collection Order By s.PosInString

        Return ColResult.ToList

    End Function

    ''' <summary>
    ''' Has the database compute the expression by selecting it from one row of Adressen; Rows(0)
    ''' needs that table to return a row.
    ''' </summary>
    Public Shared Function MyEval(ByVal Expression As String) As Object
        Dim DS As DataSet
        DS = SqlConnect.OpenDataset("SELECT TOP 1 " & Expression & " AS Ergebnis from Adressen")
        ' The computed value comes back under the alias Ergebnis.
        Return DS.Tables(0).Rows(0).Item("Ergebnis")
    End Function

    ''' <summary>
    ''' Replaces arithmetic inside angle brackets with its result formatted "#,##0.00";
    ''' square-bracket text is not examined.
    ''' </summary>
    Public Shared Function EvrovanEval(ByVal S As String) As String
        Dim Ide As String
        Dim Test As String
        Dim aa As String
        Dim Zahl As String
        Dim Tausender As String
        Dim Ausdruck As String

        Dim ei As Long

        ' Runs only if there is a "<" and the first "<" comes before the first ">".
        If InStr(S, "<") > 0 AndAlso InStr(S, ">") > 0 AndAlso InStr(S, "<") < InStr(S, ">") Then

            'Bestimmen des Trennzeichens zu Ausgabe
            Test = Trim(Format(CDbl(1234.5), "#,#0.0"))
            'Feststellen, ob Tausendertrennzeichen benutzt wird
            Tausender = Mid(Test, 2, 1)
            ' Determines separators of the current culture: German formats 1234.5 as "1.234,5", so
            ' the thousands separator is "." and Ide, the second-to-last character, is ",";
            ' English gives "," and "."; without grouping the second character is the digit "2",
            ' so Tausender becomes empty.
            If IsNumeric(Tausender) Then Tausender = ""

            ' Decimal separator taken from the formatted test number.
            Ide = Mid(Test, Len(Test) - 1, 1)
            'Nur die Kat. <> auswerten, [] übergehen.. 

            ei = 1
            aa = S
            Do

                ' Test is the rest of aa from ei; ei is set past its first "<", then Test becomes
                ' what CutBetweenChar returns for "<" and ">".
                Test = Mid(aa, ei, Len(aa))
                ei = InStr(Test, "<") + 1

                Test = UtilString.CutBetweenChar(Test, "<", ">")

                ' Processing ends at the first empty cut or at the page-break or GiroCode text;
                ' tokens after it keep their brackets.
                If Len(Test) > 0 AndAlso Not Test = "Seitenvorschub" AndAlso Not Test = "GiroCode" Then
                    Zahl = Trim(Test)

                    On Error Resume Next
                    ' Errors are only recorded from here on, so any failure leads to the else
                    ' branch below.
                    Ausdruck = EvrovanEval_DelNonNumerics(Zahl, Tausender, Ide)
                    ' Under Resume Next, Err.Raise(13) only sets Err.Number, steering text that is
                    ' not purely arithmetic to the failure branch.
                    If IstRechenausdruck(Ausdruck, Tausender, Ide) Then
                        Zahl = MyEval(Ausdruck)
                    Else
                        Err.Raise(13)
                    End If

                    If Err.Number = 0 Then
                        ' The result is formatted with two decimals and replaces every copy of the
                        ' token.
                        Zahl = Format(CDbl(Zahl), "#,##0.00")
                        aa = Replace(aa, "<" & Test & ">", Zahl)
                        ei = ei + Len(Zahl) + 1

                    Else
                        ' Failure: the token is replaced by Zahl, which still holds the trimmed
                        ' inner text when no result was obtained, so such text loses its angle
                        ' brackets.
                        aa = Replace(aa, "<" & Test & ">", Zahl)
                        ei = ei + Len(Test) + 1
                    End If
                    On Error GoTo 0

                Else
                    ' Leaves the loop; the remaining text stays as it is.
                    Exit Do
                End If

            Loop
            EvrovanEval = aa

        Else
            EvrovanEval = S
        End If
L0:
        Exit Function
        EvrovanEval = S
        Resume L0
    End Function

    ''' <summary>
    ''' True when every character is a digit, one of / * + - ^, a space, a dot, a comma or one of
    ''' the given separators; an empty string yields True because the loop never runs.
    ''' </summary>
    Private Shared Function IstRechenausdruck(ByVal S As String, ByVal TausenderTrennzeichen As String, ByVal Dezimaltrennzeichen As String) As Boolean
        'nur Ziffern, Rechenzeichen und Trennzeichen
        For I As Integer = 1 To Len(S)
            ' Binary comparison, so only these exact characters count.
            If InStr("0123456789/*+-^ .," & TausenderTrennzeichen & Dezimaltrennzeichen, Mid(S, I, 1), CompareMethod.Binary) = 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Drops non-numeric characters and normalises numbers, so that text like "Summe 10+5" can be
    ''' computed.
    ''' </summary>
    Private Shared Function EvrovanEval_DelNonNumerics(ByVal S As String, Optional ByVal TausenderTrennzeichen As String = ".", Optional ByVal Dezimaltrennzeichen As String = ",") As String
        'Buchstaben raus, alles reinlassen, was in vb funktioniert...
        Dim I As Long
        Dim Ret As String

        Ret = S

        Dim l As Long = Len(S)
        For I = 1 To l
            If InStr("0123456789/*+-^ " & TausenderTrennzeichen & Dezimaltrennzeichen, Mid(S, I, 1)) = 0 Then
                ' The Mid statement overwrites in place, so positions stay the same while
                ' characters are marked with Chr(0).
                Mid(S, I, 1) = Chr(0)
            End If
        Next

        ' A run of four or more marked characters starting after position 3 returns the text
        ' unchanged. Example: "ab Menge 3" has such a run at 4, so it stays as is; in "Summe 10+5"
        ' the run starts at 1, so the letters are dropped, giving " 10+5".
        If InStr(S, Chr(0) & Chr(0) & Chr(0) & Chr(0)) > 3 Then
            Return Ret
        Else
            ' Removes the marks before the numbers are normalised.
            S = Replace(S, Chr(0), "")

            Return ZahlenStringsAufbereiten(S)

        End If

    End Function

    ''' <summary>
    ''' Rewrites each run of digits, dots and commas to a dot decimal: "1.234,5" and "1,234.5" both
    ''' become "1234.5", "2,5" becomes "2.5", and "2.5" stays.
    ''' </summary>
    Private Shared Function ZahlenStringsAufbereiten(ByVal S As String) As String
        'originaltext merken
        Dim Start As Long
        Dim Ende As Long

        Dim z As Boolean

        Dim TT As String

        Dim Cm As Long
        Dim Pt As Long

        ' The trailing space ensures that a number at the very end is also finished; it stays in
        ' the result.
        Dim S1 As String = S & " "


        Start = 1
        Ende = 1
        ' A run ends at the first character outside "0123456789.,"; z marks that a run is open,
        ' and Ende is its start.
        Do Until Start > Len(S1)
            If InStr("0123456789.,", Mid(S1, Start, 1)) = 0 Then
                'Mal z auswerten
                If z Then
                    'Textabschnitt entnehmen
                    TT = Mid(S1, CInt(Ende), CInt(Start - Ende))

                    Cm = InStr(TT, ",")
                    Pt = InStr(TT, ".")

                    ' With both marks, the earlier one is the thousands separator and is removed;
                    ' a later comma then becomes the decimal dot.
                    If Cm > 0& And Pt > 0& Then
                        'Beide vorhanden
                        If Cm < Pt Then
                            'Beistrich entfernen
                            TT = Replace(TT, ",", "")
                        Else
                            'Punkt entfernen
                            TT = Replace(TT, ".", "")
                            TT = Replace(TT, ",", ".")
                        End If
                    ElseIf Cm > 0& Then
                        'Cm+ Pt-
                        TT = Replace(TT, ",", ".")
                    Else
                        'Pt+ Cm-
                    End If

                    ' Splices the rewritten run back; it may be shorter than before.
                    S1 = Left(S1, Ende - 1) & TT & Mid(S1, Start, Len(S1))
                    ' Continues just behind the rewritten run, since its length may have changed.
                    Start = Ende + Len(TT)
                    z = False
                End If
            Else
                If Not z Then
                    Ende = Start
                    z = True
                End If
            End If
            Start = Start + 1

        Loop

        Return S1
    End Function

    ''' <summary>
    ''' Übergibt alle Spaltennamen und -Werte als Platzhalter
    ''' </summary>
    ''' <param name="DS">Bel. DataSet (es wird nur die erste Zeile ausgelesen)</param>
    ''' <param name="BegrenzungLinks">Begrenzungszeichen links, für Format die Klammern weglassen, z.B: "["</param>
    ''' <param name="BegrenzungRechts">Begrenzungszeichen rechts, für Format die Klammern weglassen, z.B: "]"</param>
    ''' <remarks></remarks>
    Public Sub AddDataSet(ByVal DS As DataSet, ByVal BegrenzungLinks As String, ByVal BegrenzungRechts As String)
        ' Values pass through the String indexer, so every column, dates included, is stored as
        ' text; Rows(0) needs at least one row.
        Dim Col As DataColumn
        For Each Col In DS.Tables(0).Columns
            Me(BegrenzungLinks + Col.ColumnName + BegrenzungRechts) = DS.Tables(0).Rows(0).Item(Col.ColumnName)
        Next

    End Sub

    ''' <summary>
    ''' The collection must exist before the first indexer write; setting DruckDatum last goes
    ''' through its setter and creates the derived print date items.
    ''' </summary>
    Public Sub New()
        LohnBrutto = 0
        MaterialBrutto = 0
        SkontoSatz = 0
        objColWerte = New Collection

        ' Today's date in fixed formats, written before the print date items.
        Me("[Tagesdatum]") = Format(Date.Today, "dd.MM.yyyy")
        Me("[TagesdatumYYYYMMDD]") = Format(Date.Today, "yyyyMMdd")
        Me("[TagesdatumYYMMDD]") = Format(Date.Today, "yyMMdd")
        Me("[TagesdatumYYYY]") = Format(Date.Today, "yyyy")
        ' Through the setter, so [DRUCKDATUM] and the related items are created too.
        Me.DruckDatum = Date.Today
    End Sub
    ''' <summary>
    ''' This receiver ignores fields; only variables and placeholders reach the text.
    ''' </summary>
    Public Overrides Sub InitFelder()
        'nichts machen!
    End Sub
    ''' <summary>
    ''' Discards all collected values and rebuilds the standard set; the print date is reset to
    ''' today at the end, replacing any value set before.
    ''' </summary>
    Public Overrides Sub InitVariablen()
        objColWerte = New Collection

        Me("[Uhrzeit]") = Format(Date.Now, "HH.mm.ss")
        Me("[UhrzeitHHMMSS]") = Format(Date.Now, "HHmmss")
        Me("[Tagesdatum]") = Format(Date.Today, "dd.MM.yyyy")
        Me("[TagesdatumYYYYMMDD]") = Format(Date.Today, "yyyyMMdd")
        Me("[TagesdatumYYYY]") = Format(Date.Today, "yyyy")
        Me("[TagesdatumYYMMDD]") = Format(Date.Today, "yyMMdd")


        ' A Date-valued "<Druckdatum+" item with selectable flag, default input "0" and closing
        ' ">"; the SetVariable call below writes the same key and replaces this item.
        AddPlatzhalterItem(New clsPlatzhalterItem("<Druckdatum+", Me.DruckDatum, True, "0", ">"))

        'Auch statische Platzhalter darfst du eintragen, damit dann für Txt and List in StartwertUndPlatzhalter geworfen werden
        SetVariable("Druckdatum plus eine Anzahl Tage", Me.DruckDatum, "<Druckdatum+", True, False)

        ' Stored under "<Druckdatum-" as a Date value through the Date overload.
        SetVariable("Druckdatum minut eine Anzahl Tage", Me.DruckDatum, "<Druckdatum-", True, False)
        ' 0 is an Integer here, so the Integer overload stores the text "0" under
        ' "<SkontoSatz=0>".
        SetVariable("Skontosatz Angabe", 0, "<SkontoSatz=0>", True, False)
        SetVariable("Skontobetrag", 0, "<Skontobetrag=0>", True, False)


        ' Runs after the collection was rebuilt, so the print date items exist again.
        Me.DruckDatum = Date.Today



    End Sub


    ''' <summary>
    ''' Field values are not used by this receiver; each SetField overload does nothing.
    ''' </summary>
    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Boolean)
        'nichts machen!
    End Sub

    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Date)
        'nichts machen!
    End Sub

    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Double)
        'nichts machen!
    End Sub

    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Integer)
        'nichts machen!
    End Sub

    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As String)
        'nichts machen!
    End Sub

    Public Overrides Sub SetField(ByVal Fieldname As String, ByVal Wert As Image)
        'nichts machen!
    End Sub

    ''' <summary>
    ''' Each SetVariable overload stores under PlatzhalterFürText, or "[" &amp; VariablenName &amp;
    ''' "]" when that is empty; the selectable and file-name flags are not used. Boolean, Double,
    ''' Integer and String values go through the String indexer and become text.
    ''' </summary>
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        ' The Date overload keeps the value typed Date, so "<Key,format>" can choose its format.
        Me.PlatzhalterDateTime(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Image, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        ' Images cannot go into text; the placeholder is registered with an empty value.
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = ""
    End Sub

    ''' <summary>
    ''' Same rules as the five-argument overloads; InListUndLabelAnzeigen is not used.
    ''' </summary>
    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Boolean, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Date, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me.PlatzhalterDateTime(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Double, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Integer, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = Wert
    End Sub

    Public Overrides Sub SetVariable(ByVal VariablenName As String, ByVal Wert As Image, ByVal PlatzhalterFürText As String, ByVal InListUndLabelAnzeigen As Boolean, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean)
        Me(IIf(PlatzhalterFürText = "", "[" & VariablenName & "]", PlatzhalterFürText)) = ""
    End Sub

    Public Overrides Sub SetVariableMitEingabe(ByVal VariablenName As String, ByVal Wert As String, ByVal PlatzhalterFürText As String, ByVal PlatzhalterWählbar As Boolean, ByVal PlatzhalterFürDateiname As Boolean, ByVal DefaultEingabeWert As String, ByVal PlatzhalterAbschluß As String)
        ' Unlike SetVariable, passes the selectable flag, default input value and closing text on
        ' to the item, keyed by PlatzhalterFürText as given, without the bracket fallback.
        AddPlatzhalterItem(New clsPlatzhalterItem(PlatzhalterFürText, Wert, PlatzhalterWählbar, DefaultEingabeWert, PlatzhalterAbschluß))
    End Sub

    ''' <summary>
    ''' Passes status and template number to the base class with the table Druck_Formulartypen, then
    ''' sets [Status] and [VerzeichnisStatus] for statuses 10 to 150, in steps of ten.
    ''' </summary>
    Public Sub SetAusgabeOptionen(ByVal FormStatus As Integer, ByVal VorlageNr As Integer)
        MyBase.SetAusgabeOptionen(FormStatus, VorlageNr, "Druck_Formulartypen")
        If (FormStatus >= 10) And (FormStatus <= 150) Then
            ' Status / 10 selects the entry: 40 gives "Auftrag", 60 "ABRechnung_[SonstKey]", 100
            ' "Rechnung", 130 "Mahnung".
            Me("[Status]") = Choose(FormStatus / 10, "Blankett", "Angebot", "MatBedarf", "Auftrag", "Lieferschein_[SonstKey]", "ABRechnung_[SonstKey]", "SchlussRech", "Gutschrift_[SonstKey]", "Bestellung", "Rechnung", "SRechnung", "WRechnung", "Mahnung", "Arbeitsauftrag", "Wartungsauftrag")
            ' 10–80 map to "Projektauftrag", 90 to "Bestellung", 100–150 except 130 to
            ' "Regieauftrag"; for 130 [VerzeichnisStatus] keeps its earlier value.
            If (FormStatus >= 10) And (FormStatus <= 80) Then
                Me("[VerzeichnisStatus]") = "Projektauftrag"
            ElseIf FormStatus = 90 Then
                Me("[VerzeichnisStatus]") = "Bestellung"
            ElseIf (FormStatus >= 100) And (FormStatus <= 150) And Not FormStatus = 130 Then
                Me("[VerzeichnisStatus]") = "Regieauftrag"
            End If
        End If

    End Sub


End Class
