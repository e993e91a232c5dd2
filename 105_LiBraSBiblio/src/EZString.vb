''' <summary>
''' EZString holds one text value (strWert), which may be plain text or an RTF document, together
''' with a Collection of pieces (objColTeilstrings) that records what was set or appended. Setting
''' Value resets both. AppendString merges new text: when either side is RTF it goes through two
''' RichTextBox controls so the formatting survives, and otherwise it concatenates. IsRTFText looks
''' at the pieces and at the whole value, and StringLeer, GetRTFText, GetASCIIText and AppendString
''' use it to choose a conversion. CutBetweenChar, CutBeforeChar, ReverseString, AlphaIncString and
''' Nz work only on their arguments, not on the stored text.
''' </summary>
<Serializable()> _
Public Class EZString
    '--------------------------------------------
    'Operationen auf dem internen String
    '--------------------------------------------
    Friend strW As String
    ''' <summary>
    ''' Holds either plain text or a whole RTF document; members tell them apart by the leading
    ''' "{\rtf".
    ''' </summary>
    Dim strWert As String 'interner String (immer ASCII-Text)
    ''' <summary>
    ''' AlphaIncString steps a final character in this set to the next character code. Z and z are
    ''' not in the set.
    ''' </summary>
    Private Const SetOfChar As String = _
            "ABCDEFGHIJKLMNOPQRSTUVWXYabcdefghijklmnopqrstuvwxy-/$&"
    ''' <summary>
    ''' A 1-based VB Collection. The Value setter replaces it, and AppendString adds to it or
    ''' rewrites its last entry.
    ''' </summary>
    Private objColTeilstrings As New Collection

    Public Function AnzahlPatternFound(ByVal SearchFor As String) As Integer
        'Anzahl Vorkommnisse von String SearchFor zurückgeben
        AnzahlPatternFound = AnzahlPatternFound(SearchFor, 1)
    End Function
    Public Function AnzahlPatternFound(ByVal SearchFor As String, ByVal StartPos As Integer) As Integer
        'Anzahl Vorkommnisse von String SearchFor zurückgeben

        Dim intOffset As Integer
        ' Binary compare, so the search is case-sensitive; InStr gives a 1-based offset or 0.
        intOffset = InStr(StartPos, strWert, SearchFor, _
                    CompareMethod.Binary)
        If intOffset > 0 Then
            ' The recursion resumes just after the match, so overlapping matches are not counted:
            ' "aaaa" searched for "aa" finds offsets 1 and 3, giving 2.
            AnzahlPatternFound = 1 + AnzahlPatternFound(SearchFor, _
                                     intOffset + Len(SearchFor))
        Else
            AnzahlPatternFound = 0
        End If
    End Function

    ''' <summary>
    ''' RTF is turned into visible text first, so a document containing only markup counts as empty.
    ''' </summary>
    Public Function StringLeer() As Boolean
        If IsRTFText() Then
            Return Trim(GetASCIIText()) = ""
        Else
            Return Trim(strWert) = ""
        End If
    End Function

    ''' <summary>
    ''' Returns the trimmed copy; strWert itself is left unchanged.
    ''' </summary>
    Public Function CharClearAfter(ByVal strClear As String) As String
        'Vorkommnisse von strClear am String-Ende rausnehmen
        Dim J As Integer 'Ofs-Zaehler
        Dim OfsNext As Integer
        OfsNext = Len(strClear)
        If Len(strWert) > OfsNext Then
            J = Len(strWert) - OfsNext
            While J > 0 And Mid(strWert, J, OfsNext) = strClear
                J = J - Len(strClear)
                If J <= 0 Then Exit While
            End While
            CharClearAfter = Left(strWert, J + OfsNext)
        ElseIf strWert = strClear Then
            CharClearAfter = ""
        Else
            CharClearAfter = strWert
        End If
    End Function
    '
    Public Shared Function Nz(ByVal st As Object, Optional ByVal DefaultWert As String = "") As String
        Try
            ' A DBNull from a data row gives DefaultWert. A Nothing argument makes ToString throw,
            ' and the Catch turns that into DefaultWert too.
            If IsDBNull(st) Then
                Nz = DefaultWert
                Return Nz
            End If
            Nz = st.ToString
        Catch ex As Exception
            Nz = DefaultWert
        End Try
    End Function


    ''' <summary>
    ''' Produces the next identifier after Nr. The method reads only its arguments, not the stored
    ''' text.
    ''' </summary>
    Public Function AlphaIncString(ByVal Nr As String, _
                       ByVal MaxLength As Integer) As String

        Dim strRight As String
        Dim Nr1 As String, strAnz As String, intI As Integer
        Nr1 = Trim(Nr)
        strAnz = ""

        ' Whole numbers are incremented as a number. A value with "." or "," only has its numeric
        ' tail incremented.
        If IsNumeric(Nr1) Then
            'NUR GANZE ZAHLEN ERHÖHEN!!!
            If Not ((InStr(1, Nr1, ".", CompareMethod.Text) <> 0) Or _
                 (InStr(1, Nr1, ",", CompareMethod.Text) <> 0)) Then
                Nr1 = CLng(Nr1) + 1
                ' The zero mask is as long as the untrimmed Nr, so Format keeps leading zeros up
                ' to that width.
                For intI = 1 To Len(Nr) Step 1
                    strAnz = strAnz & 0
                Next intI
                Nr1 = Format(Nr1, strAnz)
            Else
                ' Grows a suffix from the right until it is no longer numeric or exceeds the
                ' length, so intI - 1 is the length of the longest numeric tail.
                intI = 0
                Do
                    intI = intI + 1
                    strRight = Right(Nr1, intI)
                Loop Until Not IsNumeric(strRight) Or intI > Len(Nr1)

                If intI > 1 Then
                    strRight = CDbl(Right(Nr1, intI - 1)) + 1
                    For intJ As Integer = 1 To intI - 1
                        strAnz = strAnz & 0
                    Next intJ
                    strRight = Format(strRight, strAnz)
                    ' Left keeps the part in front of the numeric tail and joins the incremented
                    ' tail back on.
                    Nr1 = Left(Nr1, Len(Nr1) - intI + 1) & strRight
                End If
            End If

        Else

            ' InStr's nonzero offset counts as True. With a Text compare the case is ignored, so
            ' "AbY" becomes "AbZ".
            If InStr(1, SetOfChar, Right(Nr1, 1), CompareMethod.Text) Then
                Nr1 = Left(Nr1, Len(Nr1) - 1) & Chr(Asc(Right(Nr1, 1)) + 1)
            Else
                intI = 0
                Do
                    intI = intI + 1
                    strRight = Right(Nr1, intI)
                Loop Until Not IsNumeric(strRight) Or intI > Len(Nr1)

                If intI > 1 Then
                    strRight = CDbl(Right(Nr1, intI - 1)) + 1
                    For intJ As Integer = 1 To intI - 1
                        strAnz = strAnz & 0
                    Next intJ
                    strRight = Format(strRight, strAnz)
                    Nr1 = Left(Nr1, Len(Nr1) - intI + 1) & strRight
                End If

            End If
        End If

        ' When the result is too long or did not change, the last character is dropped. The
        ' shorter prefix is then incremented with one less position available, and "0" is
        ' appended.
        If Len(Nr1) > MaxLength Then
            AlphaIncString = AlphaIncString(Left(Nr, Len(Nr) - 1), _
                                            MaxLength - 1) & "0"

        ElseIf Nr1 = Nr Then
            AlphaIncString = AlphaIncString(Left(Nr, Len(Nr) - 1), _
                                            MaxLength - 1) & "0"
        Else
            AlphaIncString = Nr1
        End If
    End Function

    Public Function AnzahlTeilStrings() As Integer
        'Anzahl Teilstrings
        AnzahlTeilStrings = objColTeilstrings.Count
    End Function

    ''' <summary>
    ''' Writing Value is the only shown way that strWert and the pieces are reset together.
    ''' </summary>
    Public Property Value() As String

        ' Value read code
        Get
            Value = strWert
        End Get

        ' Value write code
        Set(ByVal Value As String)
            strWert = Value
            ' After a set there is one piece, or none when the value is empty.
            objColTeilstrings = New Collection
            If Value <> "" Then
                objColTeilstrings.Add(Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A source with several pieces is appended piece by piece, so each piece is recorded and
    ''' checked for RTF on its own.
    ''' </summary>
    Public Sub AppendString(ByVal strA As EZString, Optional ByVal OnlyAppendIfCurIsNotEmpty As Boolean = False)
        'fügt strA (Typ EZString) dem internen String an
        'Text nicht mehr als EZString (Kopiereffekt)
        Dim k As Integer
        'Kopie:
        If strA.AnzahlTeilStrings > 1 Then
            For k = 1 To strA.AnzahlTeilStrings
                AppendString(strA.GetTeilString(CShort(k)))
            Next k
        Else
            AppendString(strA.ToString)
        End If
        '
    End Sub
    'dasselbe mit Typ String: 
    Public Sub AppendString(ByVal strA As String, Optional ByVal OnlyAppendIfCurIsNotEmpty As Boolean = False)
        'fügt strA (Typ String) dem internen String an
        Dim strA1 As New EZString(strA)
        'Prüfen, ob  gar nichts drin
        If OnlyAppendIfCurIsNotEmpty = True And Value = "" Then
            ' With the flag set, nothing is appended to an empty value.
            Exit Sub
        End If
        ' Because IsRTFText also scans the pieces, once any RTF piece is recorded every later
        ' append takes this path, and strWert ends up as RTF even if it was plain before.
        If IsRTFText() Or strA1.IsRTFText() Then
            Dim objRTF As New System.Windows.Forms.RichTextBox
            Dim objRTF2 As New System.Windows.Forms.RichTextBox

            'internen String in Text-Component übertragen
            If IsRTFText() Then
                objRTF.Rtf = strWert
            Else
                objRTF.Text = strWert
            End If

            'Text in das Text-Component übertragen
            If strA1.IsRTFText() Then
                objRTF2.Rtf = strA1.GetRTFText
            Else
                objRTF2.Text = strA1.GetASCIIText
            End If

            'Bearbeitung im Text-Component
            objRTF.SelectionStart = objRTF.TextLength
            objRTF.SelectionLength = 0
            ' The whole second box is selected, so its SelectedRtf carries all of its formatted
            ' content.
            objRTF2.SelectionStart = 0
            objRTF2.SelectionLength = objRTF2.TextLength

            'Teil 2 an Teil 1 kopieren
            objRTF.SelectedRtf = objRTF2.SelectedRtf

            'zurück in den Text
            strWert = objRTF.Rtf

            objRTF = Nothing
            objRTF2 = Nothing
            '
            If strA <> "" Then objColTeilstrings.Add(strA)

            '
        Else
            '
            'herkömmlicher ASCII-Text
            If strA <> "" Then
                ' For plain text the last piece is replaced by the whole new value. Value "ab"
                ' followed by an append of "cd" gives strWert "abcd" and the pieces ["abcd"].
                strWert = strWert & strA
                If objColTeilstrings.Count > 0 Then
                    objColTeilstrings.Remove(objColTeilstrings.Count)
                End If
                objColTeilstrings.Add(strWert)
            End If
            '

        End If
    End Sub

    Public Overrides Function ToString() As String
        Return strWert
    End Function

    ''' <summary>
    ''' Indexes are 1-based. An index out of range makes the Collection throw, and the Catch returns
    ''' "".
    ''' </summary>
    Public Function GetTeilString(ByVal intI As Integer) As String
        Try
            GetTeilString = objColTeilstrings.Item(intI).ToString
        Catch ex As Exception
            GetTeilString = ""
        End Try
    End Function

    ''' <summary>
    ''' Plain text is wrapped into an RTF document by the RichTextBox.
    ''' </summary>
    Public Function GetRTFText() As String

        Dim objRTF As New System.Windows.Forms.RichTextBox

        If IsRTFText() Then
            GetRTFText = strWert
        Else
            objRTF.Text = strWert
            GetRTFText = objRTF.Rtf
        End If

    End Function

    ''' <summary>
    ''' RTF is reduced to its visible text, and plain text is returned as it is.
    ''' </summary>
    Public Function GetASCIIText() As String

        Dim objRTF As New System.Windows.Forms.RichTextBox

        If IsRTFText() Then
            objRTF.Rtf = strWert
            GetASCIIText = objRTF.Text
            objRTF = Nothing
        Else
            GetASCIIText = strWert
        End If

    End Function

    ''' <summary>
    ''' Returns the text between the first ChLinks and the ChRechts that matches it, counting
    ''' nesting: "f(a(b)c)d" with "(" and ")" ends at offset 8 with Zaehler 0 and returns "a(b)c".
    ''' When there is no match, the result is "".
    ''' </summary>
    Public Function CutBetweenChar(ByVal S As String, ByVal ChLinks As String, ByVal ChRechts As String) As String
        '***********************************************************************
        '*        Schneidet ein Teilstring im String aus Quelloffset weg
        '***********************************************************************
        Dim Offs1 As Integer
        Dim Offs2 As Integer
        Dim i As Integer
        Dim CL As Integer
        Dim CR As Integer
        Dim Zaehler As Integer 'Klammer-Zaehler
        '
        Offs1 = InStr(S, ChLinks, CompareMethod.Binary)
        If Offs1 = 0 Then CutBetweenChar = "" : Exit Function
        Zaehler = 1
        '
        CL = Len(ChLinks)
        CR = Len(ChRechts)

        For i = Offs1 + 1 To Len(S) Step 1
            ' With identical delimiters the next occurrence closes the span. If there is none, the
            ' loop runs out at Len(S) + 1 and the rest of S after the opener is returned.
            If ChLinks = ChRechts Then
                If Mid(S, i, CL) = ChLinks Then
                    Exit For
                Else
                    'weiter fortsetzen ohne Aktion
                End If

            Else

                If Mid(S, i, CL) = ChLinks Then
                    Zaehler = Zaehler + 1
                ElseIf Mid(S, i, CR) = ChRechts Then
                    Zaehler = Zaehler - 1
                End If

                If Zaehler = 0 Then Exit For

            End If
        Next i

        If Zaehler = 0 Or ChLinks = ChRechts Then
            CutBetweenChar = Mid(S, Offs1 + Len(ChLinks), i - Offs1 - Len(ChLinks))
        Else
            CutBetweenChar = ""
        End If

    End Function

    ''' <summary>
    ''' Returns the text before the first ch, or the whole of S when ch is absent.
    ''' </summary>
    Public Function CutBeforeChar(ByVal S As String, ByVal ch As String, Optional ByVal StartFrom As String = "l") As String
        '***********************************************************************
        '*        Schneidet String weg von Quelloffset,reduziert gleichzeitig Quell
        '* if start from "r" cut first char from right
        '***********************************************************************
        Dim Offs1 As Long
        ' The "r" mode reverses both strings and searches from the left, which gives the text
        ' after the last ch: "a/b/c" with "/" returns "c".
        If StartFrom = "r" Then
            Dim strTl As String
            Dim strTi As String
            strTl = ReverseString(S)
            strTi = CutBeforeChar(strTl, ReverseString(ch), "l")
            S = ReverseString(strTl)
            Return ReverseString(strTi)
        End If
        '
        Offs1 = InStr(S, ch, CompareMethod.Binary)
        If Offs1 = 0 Then
            CutBeforeChar = S
            S = ""
        Else
            CutBeforeChar = Mid(S, 1, Offs1 - 1)
            S = Mid(S, Offs1 + Len(ch), Len(S))

        End If
    End Function


    Public Function ReverseString(ByVal st As String) As String
        'dreht einen String um
        Dim strNew As String, J As Long
        strNew = ""
        For J = 1 To Len(st)
            strNew = Mid(st, J, 1) & strNew
        Next J
        ReverseString = strNew
    End Function

    ''' <summary>
    ''' The new text goes through the Value setter, so the pieces collapse to one. VB Replace
    ''' returns the text only from StartPos on, so a StartPos above 1 also drops the characters
    ''' before it.
    ''' </summary>
    Function ReplaceStrings(ByVal strFind As String, ByVal strReplace As String, Optional ByVal StartPos As Integer = 1) As String
        '
        'Ersetzt im internen String alle Vorkommnisse von 
        '   strFind durch strReplace
        '
        Value = Replace(Value, strFind, strReplace, StartPos, -1, CompareMethod.Binary)
        ReplaceStrings = Value
    End Function

    Public Function IsRTFText() As Boolean
        'testet, ob irgendein Teilstring Rtf-Formatierungen enthält
        Dim I As Integer
        For I = 1 To objColTeilstrings.Count
            If Left(objColTeilstrings.Item(I), 5) = "{\rtf" Then
                Return True
            End If
        Next I

        ' The check on strWert covers text loaded by LoadFile, which does not add any piece.
        Return Left(strWert, 5) = "{\rtf"
    End Function
    Public Function IsXMLText() As Boolean
        'testet, ob irgendein Teilstring XML-Text enthält
        Dim I As Integer
        For I = 1 To objColTeilstrings.Count
            If Left(objColTeilstrings.Item(I), 5) = "<?XML" Then
                Return True
            End If
        Next I

        Return Left(strWert, 5) = "<?XML"
    End Function

    Public Sub LoadFile(ByVal strFileName As String)

        ' Only strWert is set. The pieces still describe the previous value, while IsRTFText still
        ' sees the file through its check on strWert.
        strWert = IO.File.ReadAllText(strFileName, System.Text.Encoding.Default)

    End Sub

    ''' <summary>
    ''' Only the text is copied; the pieces are rebuilt as a single entry by the Value setter.
    ''' </summary>
    Public Sub New(ByVal strW As EZString)
        'Copy constructor

        Value = strW.ToString()

    End Sub
    Public Sub New()
        strW = ""
    End Sub

    Public Sub New(ByVal strH As String)
        strW = strH
        Value = strH
    End Sub

End Class
