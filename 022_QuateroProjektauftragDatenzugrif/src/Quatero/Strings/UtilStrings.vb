' Text helpers for splitting strings at a separator, wrapping long text into lines of bounded
' length, replacing characters not allowed in file or directory names, reading a file into a
' string and testing for blank text. FlattenStringInCollection wraps the text with FlattenString
' and then splits the result with CutBeforeChar, which uses up its ByRef argument piece by piece.
Option Compare Text

Namespace Global.Quatero.Strings
Module UtilStrings
    Private Const ForbiddenDirChars As String = "\/:*?""<>|"
    Private Const ReplaceForbiddenDirChars As String = "__________"


    ''' <summary>
    ''' Returns the text before the first ch and leaves S holding only what follows ch; without a
    ''' match it returns all of S and empties S. Example: S = "a;b;c" and ch = ";" give "a" and
    ''' leave S = "b;c".
    ''' </summary>
    Public Function CutBeforeChar(ByRef S As String, ByVal ch As String) As String
        Dim Pos As Long
        Pos = InStr(S, ch, CompareMethod.Text)
        If Pos = 0 Then
            CutBeforeChar = S
            S = ""
        Else
            CutBeforeChar = Mid$(S, 1, Pos - 1)
            S = Mid$(S, Pos + Len(ch))
        End If
    End Function

    ' Erzeugt eine Allokation, bei der der Text durch Einfügung von vbcrlf in Zeilen
    ' aufgeteilt wird.
    ' Der Text wird am Trennzeichen oder einem davor liegenden Leerzeichen aufgeteilt.

    Public Function FlattenStringInCollection(ByVal strLine As String, _
                                   ByVal LineLen As Integer, _
                                   Optional ByVal Trennzeichen As String = vbCrLf) As Collection
        Dim Coll As New Collection
        Dim y As String
        y = FlattenString(strLine, LineLen, Trennzeichen)
        ' The last piece has no trailing separator, so CutBeforeChar returns it whole and empties
        ' y, which ends the loop; empty input gives an empty collection.
        While y <> ""
            Coll.Add(CutBeforeChar(y, Trennzeichen))
        End While
        Return Coll
    End Function

    Public Function FlattenString(ByVal strLine As String, _
                                   ByVal LineLen As Integer, _
                                   Optional ByVal Trennzeichen As String = vbCrLf) As String
        Dim y As String, ys As String, i As Integer, PosCrLf As Integer
        y = strLine : ys = ""
        PosCrLf = LineLen + Len(Trennzeichen)
        While y <> ""
            If Len(y) <= LineLen Then
                ys = ys + y & Trennzeichen : y = ""
            ElseIf _
                InStr(y, Trennzeichen, CompareMethod.Text) > 0 _
                And InStr(y, Trennzeichen, CompareMethod.Text) <= LineLen _
                Then
                ys = ys + Left$(y, InStr(y, Trennzeichen, CompareMethod.Text) + Len(Trennzeichen) - 1)
                y = _
                    Mid$(y, InStr(y, Trennzeichen, CompareMethod.Text) + Len(Trennzeichen), 99999999)
            Else
                ' The search for a space runs backwards from LineLen + 1, so a break right after
                ' LineLen characters is allowed, and the space itself is dropped. Example with
                ' LineLen 10 and "aaaa bbbbbb cc": the space at position 5 gives "aaaa", and
                ' "bbbbbb cc" then fits whole.
                For i = LineLen + 1 To 2 Step -1
                    If Mid$(y, i, 1) = " " Then
                        ys += Left$(y, i - 1) & Trennzeichen
                        y = Mid$(y, i + 1, 99999999)
                        GoTo AddLine
                    End If
                Next i
                ' If no space is found, the loop ends with i = 1 and the line is cut hard after
                ' LineLen characters.
                If i = 1 Then
                    ys = ys + Left$(y, LineLen) & Trennzeichen
                    y = Mid$(y, LineLen + 1, 99999999)
                End If
            End If
AddLine:
        End While
        If ys <> "" Then
            Return Left$(ys, Len(ys) - Len(Trennzeichen))
        Else
            Return ""
        End If
    End Function

    Public Function MakeValidFileName(ByVal strFilename As String) As String
        Return MakeValidDirName(strFilename)
    End Function
    ''' <summary>
    ''' Entfernt ggf. ungültige Sonderzeichen aus einem Verzeichnisnamen
    ''' </summary>
    ''' <param name="strDir">Der reine Verzeichnisname (kein Pfad)</param>
    Public Function MakeValidDirName(ByVal strDir As String) As String
        Dim i As Integer, S As String
        S = strDir
        ' Each forbidden character is replaced by the character at the same position in
        ' ReplaceForbiddenDirChars, so the two constants have to stay aligned.
        For i = 1 To Len(ForbiddenDirChars)
            S = Replace(S, Mid$(ForbiddenDirChars, i, 1), Mid$(ReplaceForbiddenDirChars, i, 1), , , CompareMethod.Text)
        Next
        Return S
    End Function

    Public Function FileToString(ByVal strFileName As String) As String
        Try
            ' Datei mit UTF8 (Auto detect) öffnen
            Dim fs As New IO.FileStream(strFileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim sr As New IO.StreamReader(fs)
            FileToString = sr.ReadToEnd()
            sr.Close()
            fs.Close()
        Catch ex As Exception
            ' Any failure, such as a missing file, gives an empty string, so callers cannot tell
            ' it apart from an empty file.
            FileToString = ""
        End Try
    End Function

    Public Function StringLeer(ByVal st As String) As Boolean
        Return Trim(st) = ""
    End Function


End Module
End Namespace
