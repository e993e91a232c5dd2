' Holds a text that may be plain or RTF, plus a 1-based collection of the parts it was built from,
' and offers string helpers around that text. The Value setter and the constructors reset the
' parts to the single new value. AppendString adds parts and, when either side is RTF, merges the
' formatting through two RichTextBox controls. IsRTFText looks at the parts as well as the text,
' and StringLeer, GetRTFText and GetASCIIText use it to choose their conversion path. Option
' Compare Text makes the = comparisons and InStr calls here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Namespace Global.Quatero.Strings
	Public Class evrovanString

#Region "Variablen und Properties"
        ''' <summary>
        ''' Characters that AlphaIncString advances to the next character code when they end the
        ''' number; Z and z are not in the set, so a final Z or z is handled by the carry path
        ''' instead.
        ''' </summary>
        Private Const SetOfChar As String = "ABCDEFGHIJKLMNOPQRSTUVWXYabcdefghijklmnopqrstuvwxy-/$&"

        ''' <summary>
        ''' Current text, either plain or starting with "{\rtf".
        ''' </summary>
        Private strWert As String
        ''' <summary>
        ''' 1-based VB Collection of parts; IsRTFText and IsXMLText also look into it, so a single
        ''' RTF part marks the whole object as RTF.
        ''' </summary>
        Private objColTeilstrings As New Collection

#End Region

        ''' <summary>
        ''' RTF is turned into plain text first, so markup with only blanks in it still counts as
        ''' empty.
        ''' </summary>
        Public Function StringLeer() As Boolean

            If Me.IsRTFText() Then
                Return (Trim(GetASCIIText()) = "")
            Else
                Return (Trim(strWert) = "")
            End If

        End Function

        Public Function CharClearAfter(ByVal strClear As String) As String
            Dim intI As Integer
            Dim intLen As Integer

            intLen = Len(strClear)

            ' The scan starts at Len - intLen rather than at the last block, so the final intLen
            ' characters are never tested and are always kept; only copies directly in front of
            ' them are dropped. Example: "abcxxx" with "x" tests positions 5, 4 and 3, stops at
            ' "c" with intI = 3, and returns Left 4 = "abcx".
            If Len(strWert) > intLen Then
                intI = Len(strWert) - intLen

                Do Until intI <= 0
                    If Mid(strWert, intI, intLen) = strClear Then
                        intI = intI - Len(strClear)
                        If intI <= 0 Then Exit Do
                    Else
                        Exit Do
                    End If
                Loop

                Return Left(strWert, intI + intLen)
            Else
                ' Text no longer than strClear is cleared only if it equals it (case-insensitive).
                If strWert = strClear Then
                    Return ("")
                Else
                    Return Me.strWert
                End If
            End If
        End Function



        ''' <summary>
        ''' Returns DefaultWert for DBNull and also when CStr throws, for example for a value with
        ''' no string conversion.
        ''' </summary>
        Public Shared Function Nz(ByVal st As Object, Optional ByVal DefaultWert As String = "") As String
            Try
                If IsDBNull(st) Then
                    Nz = DefaultWert
                Else
                    Nz = CStr(st)
                End If
            Catch ex As Exception
                Nz = DefaultWert
            End Try
        End Function

        ''' <summary>
        ''' Increments a code held as a string, such as a running number. Under Option Strict Off,
        ''' string + 1 is numeric addition, and the sum is turned back into a string. Letter
        ''' example: "AB" ends in B, which is in SetOfChar, so it becomes "AC". Carry example: "Az"
        ''' ends in z, which is not in the set and not a digit, so nothing changes. The unchanged
        ''' result takes the recursive branch below: "A" is incremented to "B" and "0" is appended,
        ''' giving "B0".
        ''' </summary>
        Public Function AlphaIncString(ByVal Nr As String, ByVal MaxLength As Integer) As String
            Dim intI, intG As Integer
            Dim intJ As Integer
            Dim strAktJahr, strI, strFormat As String

            strAktJahr = Trim(Nr)
            strFormat = ""

            If IsNumeric(strAktJahr) Then
                ' A pure integer is incremented as a whole, then formatted with one "0" per
                ' character of Nr so that leading zeros can be kept.
                If InStr(1, strAktJahr, ".") = 0 And InStr(1, strAktJahr, ",") = 0 Then
                    strAktJahr = strAktJahr + 1
                    For intJ = 1 To Len(Nr)
                        strFormat += "0"
                    Next
                    strAktJahr = Format(strAktJahr, strFormat)
                Else
                    intI = 0
                    ' Grows intI until the last intI characters are no longer numeric, so intI - 1
                    ' is the length of the trailing digit run.
                    Do
                        intI = intI + 1
                        strI = Right(strAktJahr, intI)
                    Loop Until Not IsNumeric(strI) Or intI > Len(strAktJahr)
                    If intI > 1 Then
                        strI = Right(strAktJahr, intI - 1) + 1
                        For intJ = 1 To intI - 1
                            strFormat = strFormat + "0"
                        Next
                        strI = Format(strI, strFormat)
                        strAktJahr = Left(strAktJahr, Len(strAktJahr) - intI + 1) + strI
                    End If
                End If
            Else
                If InStr(1, SetOfChar, Right(strAktJahr, 1)) <> 0 Then
                    strAktJahr = Left(strAktJahr, Len(strAktJahr) - 1) + Chr(Asc(Right(strAktJahr, 1)) + 1)
                Else
                    intI = 0
                    Do
                        intI = intI + 1
                        strI = Right(strAktJahr, intI)
                    Loop Until Not IsNumeric(strI) Or intI > Len(strAktJahr)
                    If intI > 1 Then
                        strI = Right(strAktJahr, intI - 1) + 1
                        For intJ = 1 To intI - 1
                            strFormat = strFormat + "0"
                        Next
                        strI = Format(strI, strFormat)
                        strAktJahr = Left(strAktJahr, Len(strAktJahr) - intI + 1) + strI
                    End If
                End If
            End If
            ' Carry step: when the result is too long or did not change, the prefix without its
            ' last character is incremented within one less length, and "0" is appended, like an
            ' odometer.
            If Len(strAktJahr) > MaxLength Then
                AlphaIncString = AlphaIncString(Left(Nr, Len(Nr) - 1), MaxLength - 1) + "0"
            ElseIf strAktJahr = Nr Then
                AlphaIncString = AlphaIncString(Left(Nr, Len(Nr) - 1), MaxLength - 1) + "0"
            Else
                AlphaIncString = strAktJahr
            End If
        End Function

        Public Function AnzahlTeilStrings() As Short
            Return objColTeilstrings.Count
        End Function

        ''' <summary>
        ''' The setter strips Chr(0) and makes the parts collection hold just the new value, or
        ''' nothing if it is empty.
        ''' </summary>
        Public Property Value() As String
            Get
                Return strWert
            End Get
            Set(ChangeWert As String)
                strWert = ChangeWert.Replace(Chr(0), "")
                objColTeilstrings = New Collection
                If ChangeWert <> "" Then objColTeilstrings.Add(ChangeWert.Replace(Chr(0), ""))
            End Set
        End Property

        ''' <summary>
        ''' Each part of strA is appended on its own so that RTF parts keep their formatting. The
        ''' optional flag is not passed on; each part is appended with False. With no parts, strA's
        ''' text is empty and the string overload returns at once.
        ''' </summary>
        Public Sub AppendString(strA As evrovanString, Optional OnlyAppendIfCurIsNotEmpty As Boolean = False)
            Dim i As Short
            If strA.AnzahlTeilStrings > 0 Then
                For i = 1 To strA.AnzahlTeilStrings
                    AppendString(strA.GetTeilString(i), False)
                Next
            Else
                AppendString(strA.ToString, False)
            End If
        End Sub

        ''' <summary>
        ''' Asst is only used to ask whether the added text is RTF and to get it in the matching
        ''' form.
        ''' </summary>
        Public Sub AppendString(strA As String, Optional OnlyAppendIfCurIsNotEmpty As Boolean = False)
            Dim Asst As New evrovanString(strA)

            ' 21.02.2013 Leeren String niemals hinzufügen. Da hat schon einer Mist gebaut!
            If strA = "" Then
                Exit Sub
            End If
            If OnlyAppendIfCurIsNotEmpty = True Then
                If Me.Value = "" Then
                    Exit Sub
                End If
            End If

            ' If either side is RTF, both go into RichTextBox controls. The whole added content is
            ' selected, and its SelectedRtf replaces the empty selection at the end of the current
            ' text, which appends it with formatting.
            If Me.IsRTFText = True Or Asst.IsRTFText = True Then
                Dim RTBoxA As New RichTextBox
                Dim RTBoxI As New RichTextBox
                ' Strings in RichTextBoxen übertragen
                If Me.IsRTFText = True Then
                    RTBoxA.Rtf = strWert.Replace(Chr(0), "")
                Else
                    RTBoxA.Text = strWert.Replace(Chr(0), "")
                End If

                If Asst.IsRTFText = True Then
                    RTBoxI.Rtf = Asst.GetRTFText
                Else
                    RTBoxI.Text = Asst.GetASCIIText.Replace(Chr(0), "")
                End If

                ' Cursor ganz ans Ende und dort 'einfügen'
                RTBoxA.SelectionStart = RTBoxA.TextLength
                RTBoxA.SelectionLength = 0

                RTBoxI.SelectionStart = 0
                RTBoxI.SelectionLength = RTBoxI.TextLength

                RTBoxA.SelectedRtf = RTBoxI.SelectedRtf
                strWert = RTBoxA.Rtf

                RTBoxA = Nothing
                RTBoxI = Nothing

                ' On this path each appended string becomes a new part. When there were no parts
                ' yet, strWert is set to strA itself in place of the merged RTF.
                If strA <> "" Then
                    If objColTeilstrings.Count = 0 Then strWert = strA
                    objColTeilstrings.Add(strA)
                End If
            Else
                ' Reiner Text am Ende plazieren

                If Not strA = "" Then
                    strWert = strWert + strA.Replace(Chr(0), "")

                    ' On the plain path the last part is replaced by the whole joined text, so a
                    ' plain value normally keeps one part equal to strWert.
                    If objColTeilstrings.Count > 0 Then objColTeilstrings.Remove(objColTeilstrings.Count)
                    objColTeilstrings.Add(strWert)
                End If
            End If
        End Sub

        Public Overrides Function ToString() As String
            Return strWert
        End Function

        ''' <summary>
        ''' Removes the part at the 1-based position intI and inserts strW before the element that
        ''' then holds that position. strWert is not changed.
        ''' </summary>
        Public Sub SetTeilString(ByVal intI As Short, ByVal strW As String)
            Try
                objColTeilstrings.Remove(intI)
                objColTeilstrings.Add(strW, , intI)
            Catch ex As Exception
                objColTeilstrings.Add(strW, , intI)
            End Try
        End Sub

        ''' <summary>
        ''' 1-based; an index out of range gives "" instead of an error.
        ''' </summary>
        Public Function GetTeilString(ByVal intI As Short) As String
            Try
                GetTeilString = objColTeilstrings.Item(intI)
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Removes inline tags of the form &lt;TA|…&gt; or &lt;TB|…&gt; from a copy of the text;
        ''' strWert itself stays as it is. Example: "Text &lt;TA|1&gt; rest" finds the tag at 6 and
        ''' "&gt;" at 11. Since 11 - 6 ≤ 6, the tag "TA|1" is read, and "&lt;TA|1&gt; " is removed
        ''' everywhere, giving "Text rest".
        ''' </summary>
        Public Function AB_TextergänzungenEntfernen() As String
            Dim strRes As String
            Dim strR As String
            Dim bip As Boolean
            Dim intI, intp, ints As Integer
            Dim strKuerz As String

            strRes = strWert

            If InStr(strRes, "<T", CompareMethod.Text) > 0 Then
                Dim intG As Short
                intG = 1
                Do
                    intI = InStr(strRes, Choose(intG, "<TA|", "<TB|"), CompareMethod.Text)
                    intp = InStr(intI + 1, strRes, ">", CompareMethod.Text)
                    If intI > 0 And intp > 0 Then
                        If intp - intI <= 6 Then
                            strKuerz = CutBetweenChar(Mid(strRes, intI, 50), "<", ">")
                            strRes = Replace(strRes, "<" & strKuerz & "> ", "", , , CompareMethod.Text)
                            strRes = Replace(strRes, "<" & strKuerz & ">", "", , , CompareMethod.Text)
                        End If
                    End If
                    ' The same marker is searched again while its first hit is short enough.
                    ' Otherwise the next marker is tried, and the loop ends after "<TB|".
                    If intI <> 0 And intp <> 0 And intp - intI <= 6 Then
                    Else
                        intG = intG + 1
                        If intG > 2 Then Exit Do
                    End If
                Loop
            End If

            Return strRes
        End Function

        Public Function GetRTFText() As String
            If IsRTFText() Then
                Return strWert
            Else
                Dim RTBox As New RichTextBox
                RTBox.Text = strWert
                Return RTBox.Rtf
            End If
        End Function

        Public Function GetASCIIText() As String
            If IsRTFText() Then
                Dim RTBox As New RichTextBox
                RTBox.Rtf = strWert
                GetASCIIText = RTBox.Text
                RTBox = Nothing
            Else
                GetASCIIText = strWert
            End If
        End Function

        ''' <summary>
        ''' Returns the text between the first ChLinks and its matching ChRechts, counting nesting.
        ''' Example: "a(b(c)d)e" with "(" and ")" starts at 2, reaches depth 0 at position 8, and
        ''' returns Mid(S, 3, 5) = "b(c)d". With unbalanced input the result is "". When both
        ''' delimiters are equal, it stops at the next occurrence, or takes the rest of S if there
        ''' is none.
        ''' </summary>
        Public Function CutBetweenChar(ByVal S As String, ByVal ChLinks As String, ByVal ChRechts As String) As String
            Dim intI As Long
            Dim intp As Long
            Dim ints As Long
            Dim intl As Long

            intp = InStr(S, ChLinks, CompareMethod.Text)
            If intp = 0 Then
                CutBetweenChar = ""
                Exit Function
            End If
            ints = 1
            intl = Len(ChLinks)
            Dim intr As Long
            intr = Len(ChRechts)
            For intI = intp + 1 To Len(S)
                If ChLinks = ChRechts Then
                    If Mid(S, intI, intl) = ChLinks Then Exit For
                Else
                    If Mid(S, intI, intl) = ChLinks Then
                        ints = ints + 1
                    ElseIf Mid(S, intI, intr) = ChRechts Then
                        ints = ints - 1
                    End If
                    If ints = 0 Then Exit For
                End If
            Next intI
            If ints = 0 Or ChLinks = ChRechts Then
                CutBetweenChar = Mid(S, intp + Len(ChLinks), intI - intp - Len(ChLinks))
            Else
                CutBetweenChar = ""
            End If
        End Function

        ''' <summary>
        ''' Value is passed ByRef, so VB writes the remainder back through the Value setter, and the
        ''' parts collection is reset as well.
        ''' </summary>
        Public Function CutBeforeChar(ByVal Trennzeichen As String) As String
            CutBeforeChar = CutBeforeChar(Value, Trennzeichen)
        End Function

        ''' <summary>
        ''' Returns the text before ch and leaves the text after it in S; if ch is missing, the
        ''' whole S is returned and S becomes "". With StartFrom "r" the cut comes from the right.
        ''' For "a;b;c" the result is "c" and S becomes "a;b".
        ''' </summary>
        Public Shared Function CutBeforeChar(ByRef S As String, ByVal ch As String, Optional ByVal StartFrom As String = "l") As String
            Dim p As Long
            If StartFrom = "r" Then
                Dim S1 As String = ReverseString(S)
                Dim Res As String = CutBeforeChar(S1, ReverseString(ch))
                S = ReverseString(S1)
                Return ReverseString(Res)
            Else
                p = InStr(S, ch, CompareMethod.Text)
                If p = 0 Then
                    CutBeforeChar = S
                    S = ""
                Else
                    CutBeforeChar = Mid(S, 1, p - 1)
                    S = Mid(S, p + Len(ch), Len(S))
                End If
            End If

        End Function

        Public Shared Function ReverseString(ByVal st As String) As String
            Dim intI As Long
            Dim strW As String

            strW = ""
            For intI = 1 To Len(st)
                strW = Mid(st, intI, 1) & strW
            Next

            Return strW
        End Function

        ''' <summary>
        ''' Strings.Replace returns only the text from StartPos onward, so with StartPos above 1 the
        ''' leading characters drop out of Value. The assignment goes through the setter and resets
        ''' the parts.
        ''' </summary>
        Public Function ReplaceStrings(ByVal strFind As String, ByVal strReplace As String, Optional ByVal StartPos As Integer = 1) As String

            Value = Replace(Value, strFind, strReplace, StartPos, , CompareMethod.Text)

            Return (Value)

        End Function

        Public Function IsRTFText() As Boolean
            Dim intI As Short

            For intI = 1 To objColTeilstrings.Count
                If IsRTFText(CStr(objColTeilstrings(intI))) Then Return True
            Next

            Return IsRTFText(strWert)
        End Function

        Public Shared Function IsRTFText(ByVal S As String) As Boolean
            ' Because of Option Compare Text, "{\RTF" also matches.
            Return Left(S, 5) = "{\rtf"
        End Function

        Public Function IsXMLText() As Boolean
            Dim intI As Short

            For intI = 1 To objColTeilstrings.Count
                If Left(objColTeilstrings(intI), 5) = "<?XML" Then Return True
            Next

            ' Matches "<?xml" too, because the comparison is case-insensitive.
            Return Left(strWert, 5) = "<?XML"
        End Function

#Region "Teilstringverwaltung"
#End Region

        ''' <summary>
        ''' Writes strWert directly, bypassing the setter: Chr(0) is not stripped and the parts
        ''' collection keeps its old entries.
        ''' </summary>
        Public Sub LoadFile(strFileName As String)

            strWert = UtilStrings.FileToString(strFileName)

        End Sub

        Public Sub New()
            ' Voreinstellung
            strWert = ""
        End Sub

        Public Sub New(ByVal strW As String)
            Value = strW
        End Sub

        ''' <summary>
        ''' Only the text is copied; the parts of strW collapse into a single part.
        ''' </summary>
        Public Sub New(ByVal strW As evrovanString)
            Value = strW.ToString
        End Sub

    End Class

End Namespace
