' Shared string helpers with no instance state. Most methods build on the null-safe conversions NZ
' and IsStringLeer. The only class-level state is the AES Key and IV used by EncryptString and
' DecryptString, plus the pair of constants that MakeValidDirName maps by position. Several
' helpers feed one another: IncString drives Mask_AlphaIncString and IncStringAlleZeichen,
' CutBetweenChar backs GetXMLElement, and CutBeforeChar and CountStringInString serve
' FormatAsDate, which also calls itself to parse a time part. CountWinDosUmlaute feeds
' GetFileEncoding. Methods with a ByRef string argument (CutLeft, CutRight, the CutBefore* family)
' consume the part they return, so repeated calls walk through a string piece by piece.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Imports Quatero.Basis.Interfaces

Public Class UtilString


    ''' <summary>
    ''' Key for the AES helpers; 32 bytes gives a 256-bit key, and text encrypted under one key
    ''' value only decrypts under the same value.
    ''' </summary>
    Private Shared Key() As Byte = New Byte(31) {} ' Platzhalter: Schlüssel (32 Byte) hier eintragen
    ''' <summary>
    ''' 16 bytes matches the AES block size that Aes.IV expects; decryption must use the same IV
    ''' bytes as encryption, or the first block comes out wrong.
    ''' </summary>
    Private Shared IV() As Byte = New Byte(15) {} ' Platzhalter: IV (16 Byte) hier eintragen

    ''' <summary>
    ''' Paired by position with ReplaceForbiddenDirChars: the n-th character here is replaced by the
    ''' n-th character there. The replacement string is one character longer, and that extra
    ''' character is never used.
    ''' </summary>
    Private Const ForbiddenDirChars = "\/:*?""<>|"
    Private Const ReplaceForbiddenDirChars = "__________"

    ''' <summary>
    ''' True only when S is non-empty and every character is one of 0-9. "" and Nothing give False
    ''' (VB treats Nothing as equal to ""), and signs, spaces or decimal separators also give False.
    ''' </summary>
    Public Shared Function NumbersOnly(ByVal S As String) As Boolean

        If S <> "" Then
            Dim C As Char
            For Each C In S
                If InStr("1234567890", C) = 0 Then
                    Return False
                End If
            Next
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Trims st first and then appends Anzahl copies of Zeichen, so AddAfter(" ab ", 3, "-")
    ''' returns "ab---".
    ''' </summary>
    Public Shared Function AddAfter(ByVal st As String, ByVal Anzahl As Integer, ByVal Zeichen As String) As String

        Return Trim(st) & RepeatString(Anzahl, Zeichen)

    End Function


    ''' <summary>
    ''' Increments the run of '0' characters in the mask as a counter inside strV. With mask
    ''' "AB000X" and strV "AB019X", the run starts at 3 with length 3, so "019" goes through
    ''' IncString to give "020" and the result is "AB020X". The mask must contain a '0', because i =
    ''' 0 makes Left(strV, -1) fail.
    ''' </summary>
    Public Shared Function Mask_AlphaIncString(ByVal strV As String, ByVal StrMask As String, Optional ByVal ErhöheUm As Integer = 1) As String
        'int wert um Eins erhöhen!' Buchstabe ersetzen
        Dim i, c, j As Integer
        Dim Ziffern As String
        i = InStr(StrMask, "0")
        c = 1
        ' Counts the length c of the consecutive run of '0' that starts at i, stopping at the
        ' first other character or past the end of the mask.
        Do
            If Mid(StrMask, i + c, 1) <> "0" Then Exit Do
            c = c + 1
            If c > Len(StrMask) Then
                Exit Do
            End If
        Loop
        Ziffern = Mid(strV, i, c)
        For j = 1 To ErhöheUm
            Ziffern = UtilString.IncString(Ziffern)
        Next
        ' The tail is taken after the original run length c, so a carry that lengthens the digits
        ' (for example "99" to "100") makes the result one character longer rather than
        ' overwriting the next character.
        Mask_AlphaIncString = Left(strV, i - 1) & Ziffern & Mid(strV, i + c, Len(strV))

    End Function


    ''' <summary>
    ''' Returns the first Len characters and leaves the rest in S. For example, S = "ABCDE" with Len
    ''' 2 returns "AB" and sets S to "CDE". An empty S is returned unchanged.
    ''' </summary>
    Public Shared Function CutLeft(ByRef S As String, ByVal Len As Integer) As String

        Dim ST As String
        If S <> "" Then
            ST = Left(S, Len)
            S = Mid(S, Len + 1, S.Length)
            CutLeft = ST
        Else
            CutLeft = S
        End If

    End Function

    ''' <summary>
    ''' Returns the last Len characters and shortens S by that many. Len must not exceed S.Length,
    ''' because Left would then get a negative length.
    ''' </summary>
    Public Shared Function CutRight(ByRef S As String, ByVal Len As Integer) As String

        Dim ST As String

        If S <> "" Then
            ST = Right(S, Len)
            S = Left(S, S.Length - Len)
            CutRight = ST
        Else
            CutRight = S
        End If

    End Function

    ''' <summary>
    ''' Letters and digits pass through; a space becomes "+" or "%20"; any other character becomes
    ''' "%" plus the hex of its Asc code, so "&amp;" (38) turns into "%26".
    ''' </summary>
    Public Shared Function URLEncode(ByVal StringToEncode As String, Optional ByVal UsePlusRatherThanHexForSpace As Boolean = False) As String

        Dim TempAns As String
        Dim CurChr As Integer

        TempAns = ""

        'Bearbeiten der Zeichen nacheinander
        CurChr = 1

        ' Runs once per character; an empty input never enters the loop and returns "".
        Do Until CurChr - 1 = Len(StringToEncode)
            Select Case Asc(Mid(StringToEncode, CurChr, 1))
                Case 48 To 57, 65 To 90, 97 To 122
                    'hinzufügen des aktuellen Zeichens
                    TempAns = TempAns & Mid(StringToEncode, CurChr, 1)
                Case 32
                    'Leerzeichen
                    If UsePlusRatherThanHexForSpace Then
                        TempAns = TempAns & "+"
                    Else
                        TempAns = TempAns & "%" & Hex(32)
                    End If
                Case Else
                    'hinzufügen des aktuellen Zeichens im Hex-Kode
                    TempAns = TempAns & "%" & Format(Hex(Asc(Mid(StringToEncode, CurChr, 1))), "00")
            End Select

            CurChr = CurChr + 1
        Loop

        URLEncode = TempAns
    End Function

    ''' <summary>
    ''' Replaces each of the seven characters with "/uml" plus the letter at the same position in
    ''' the second string, so "Größe" becomes "Gr/umlo/umlse". DecodeEvrovanDDECommand reverses
    ''' this.
    ''' </summary>
    Public Shared Function EncodeEvrovanDDECommand(ByVal C As String) As String
        Dim i As Integer
        Dim ST As String
        ST = C
        For i = 1 To 7
            ST = Replace(ST, Mid("äöüÄÖÜß", i, 1), "/uml" & Mid("aouAOUs", i, 1))
        Next i
        EncodeEvrovanDDECommand = ST

    End Function

    ''' <summary>
    ''' "&amp;" must be replaced first; otherwise the "&amp;" inside the entities added by later
    ''' lines would be escaped again, for example to "&amp;amp;lt;".
    ''' </summary>
    Public Shared Function PrepareForXMLExport(ByVal strH As String) As String

        If strH <> "" Then
            strH = Replace(strH, "&", "&amp;")
            strH = Replace(strH, "<", "&lt;")
            strH = Replace(strH, ">", "&gt;")
            strH = Replace(strH, "ä", "&#228;")
            strH = Replace(strH, "Ä", "&#196;")
            strH = Replace(strH, "ö", "&#246;")
            strH = Replace(strH, "Ö", "&#214;")
            strH = Replace(strH, "ü", "&#252;")
            strH = Replace(strH, "Ü", "&#220;")
            strH = Replace(strH, "ß", "&#223;")
            strH = Replace(strH, "§", "&#167;")
            PrepareForXMLExport = strH
        Else
            PrepareForXMLExport = strH
        End If


    End Function

    ''' <summary>
    ''' Inverse of EncodeEvrovanDDECommand. Any text that already contains a sequence such as
    ''' "/umla" before encoding also turns into an umlaut here, so the round trip only holds when
    ''' those sequences are absent.
    ''' </summary>
    Public Shared Function DecodeEvrovanDDECommand(ByVal C As String) As String
        Dim i As Integer
        Dim ST As String
        ST = C
        For i = 1 To 7
            ST = Replace(ST, "/uml" & Mid("aouAOUs", i, 1), Mid("äöüÄÖÜß", i, 1))
        Next i
        DecodeEvrovanDDECommand = ST

    End Function


    ''' <summary>
    ''' Joins the arguments with vbCrLf, skipping Nothing and blank values through String_Anhaengen,
    ''' so ("a", Nothing, " ", "b") gives "a" &amp; vbCrLf &amp; "b".
    ''' </summary>
    Public Shared Function AnhaengenCRLF(ByVal ParamArray Params() As Object) As String

        Dim i As Integer
        Dim st As String = ""

        For i = 0 To UBound(Params)
            If Not Params(i) Is Nothing Then
                String_Anhaengen(st, CStr(Params(i)), vbCrLf)
            End If
        Next

        AnhaengenCRLF = st


    End Function

    ''' <summary>
    ''' Appends Anhaengen after TrennSt only when both parts are non-blank. A blank
    ''' (whitespace-only) st is replaced outright, so no leading separator appears.
    ''' </summary>
    Private Shared Sub String_Anhaengen(ByRef st As String, ByVal Anhaengen As String, ByVal TrennSt As String)

        If Not IsStringLeer(Anhaengen) Then
            If IsStringLeer(st) Then
                st = Anhaengen
            Else
                st = st & TrennSt & Anhaengen
            End If
        End If

    End Sub

    ''' <summary>
    ''' Appends "\" unless the text already ends with one. Blank input is returned as NZ(str), so
    ''' Nothing becomes "" and whitespace stays as it is.
    ''' </summary>
    Public Shared Function BackslashAnhängen(ByVal str As String) As String

        If Not IsStringLeer(str) Then
            If Right(str, 1) <> "\" Then
                str = str & "\"
            End If
        End If
        Return (NZ(str))

    End Function

    Public Shared Function SlashAnhängen(ByVal str As String) As String

        If Not IsStringLeer(str) Then
            If Right(str, 1) <> "/" Then
                str = str & "/"
            End If
        End If
        Return (NZ(str))
    End Function
    ''' <summary>
    ''' Concatenates str Anzahl times; Anzahl of zero or less returns "".
    ''' </summary>
    Public Shared Function RepeatString(ByVal Anzahl As Integer, ByVal str As String) As String

        Dim i As Integer
        Dim st As String = ""

        For i = 1 To Anzahl
            st = st & str
        Next
        Return st

    End Function

    ''' <summary>
    ''' XORs each character code with 255. Because the operation is its own inverse, Incode and
    ''' Excode (which share this body) undo each other for characters that Asc and Chr round-trip.
    ''' </summary>
    Public Shared Function Incode(ByVal Passwort As String) As String
        Dim i As Integer
        Dim StrPwd As String

        ' This assignment does not exit the function, but for empty input the loop below runs zero
        ' times, so the result is still "".
        If NZ(Passwort) = "" Then Incode = ""

        StrPwd = ""
        For i = 1 To Len(NZ(Passwort))
            StrPwd = StrPwd & Chr(Asc(Mid(Passwort, i, 1)) Xor 255)
        Next i
        Incode = StrPwd

    End Function

    ''' <summary>
    ''' Same computation as Incode; applying it to Incode's output restores the input.
    ''' </summary>
    Public Shared Function Excode(ByVal Passwort As String) As String
        Dim i As Integer
        Dim StrPwd As String

        If NZ(Passwort) = "" Then Excode = ""

        StrPwd = ""
        For i = 1 To Len(NZ(Passwort))
            StrPwd = StrPwd & Chr(Asc(Mid(Passwort, i, 1)) Xor 255)
        Next i
        Excode = StrPwd

    End Function


    ''' <summary>
    ''' Breaks strLine into lines of at most LineLen characters joined by Trennzeichen. Breaks go at
    ''' existing separators, spaces or the characters in Sonderzeichen. For example, "Hallo Welt,
    ''' wie geht es" with LineLen 10 gives "Hallo" / "Welt, wie" / "geht es".
    ''' </summary>
    Public Shared Function FlattenString(ByVal strLine As String, ByVal LineLen As Integer, Optional ByVal Trennzeichen As String = vbCrLf, Optional ByVal Sonderzeichen As String = ",.;:-?!") As String
        Dim strH As String
        Dim Lz As String
        Dim i As Integer
        Dim strF As String
        Dim TrennZLen As Long
        strH = strLine

        strF = ""
        TrennZLen = LineLen + Len(Trennzeichen)

        Do While strH <> ""
            If Len(strH) <= LineLen Then
                strF = strF & strH & Trennzeichen
                strH = ""
            Else    'Zeile muß gekürzt werden
                'Trennzeichen berücksichtigen!!!!
                If InStr(strH, Trennzeichen) > 0 And InStr(strH, Trennzeichen) <= LineLen Then
                    strF = strF & Left(strH, InStr(strH, Trennzeichen) + Len(Trennzeichen) - 1)
                    strH = Mid(strH, InStr(strH, Trennzeichen) + Len(Trennzeichen), 99999999)
                Else
                    ' When the character just past the limit is a space, the line is cut exactly
                    ' at LineLen and that space is dropped.
                    If Mid(strH, LineLen + 1, 1) = " " Then
                        strF = strF & Left(strH, LineLen) & Trennzeichen
                        strH = Mid(strH, LineLen + 2, 99999999)
                    Else
                        ' Scans back from the limit. A special character stays at the end of the
                        ' line and leading spaces of the rest are trimmed; a space ends the line
                        ' before it and is dropped.
                        For i = LineLen To 2 Step -1
                            Lz = Mid(strH, i, 1)
                            If InStr(Sonderzeichen, Lz) > 0 Then 'Sonderzeichen gefunden
                                strF = strF & Left(strH, i) & Trennzeichen
                                strH = LTrim(Mid(strH, i + 1, 99999999))
                                Exit For
                            ElseIf Lz = " " Then
                                strF = strF & Left(strH, i - 1) & Trennzeichen
                                ' Skips a separator that directly follows the breaking space, so
                                ' the output does not get an empty line.
                                If Mid(strH, i + 1, Len(Trennzeichen)) = Trennzeichen Then
                                    strH = Mid(strH, i + 1 + Len(Trennzeichen), 99999999)
                                Else
                                    strH = Mid(strH, i + 1, 99999999)
                                End If
                                Exit For

                            End If
                        Next
                        ' After a completed For loop i is 1, which means no break point was found
                        ' in positions 2..LineLen, so the word is hard-cut at LineLen.
                        If i = 1 Then
                            strF = strF & Left(strH, LineLen) & Trennzeichen
                            strH = Mid(strH, LineLen + 1, 99999999)

                        End If
                    End If
                End If
            End If
        Loop

        ' Every line was appended with a trailing separator; the last one is removed here.
        If strF <> "" Then
            FlattenString = Left(strF, Len(strF) - Len(Trennzeichen))
        Else
            FlattenString = ""
        End If

    End Function

    ''' <summary>
    ''' Unlike BackslashAnhängen, blank input (including Nothing or whitespace) returns "" instead
    ''' of the input.
    ''' </summary>
    Public Shared Function MakeDirNameWithBackSlash(ByVal strDir As String) As String
        'Wenn ein Verzeichnis-Name angegeben ist, muß dieser auf '\' enden!
        MakeDirNameWithBackSlash = strDir

        If Not IsStringLeer(strDir) Then
            If Right(strDir, 1) <> "\" Then
                strDir = strDir & "\"
                MakeDirNameWithBackSlash = strDir
            End If
        Else
            MakeDirNameWithBackSlash = ""
        End If


    End Function



    ''' <summary>
    ''' Replaces each forbidden directory character with "_", so "a:b/c" becomes "a_b_c". The
    ''' replacement is one character for one, so the length is kept.
    ''' </summary>
    Public Shared Function MakeValidDirName(ByVal strDir As String) As String

        Dim strF As String
        Dim strN As String
        Dim X As Integer

        strF = strDir

        For X = 1 To Len(ForbiddenDirChars)
            strN = Mid(ForbiddenDirChars, X, 1)
            strF = Replace(strF, strN, Mid$(ReplaceForbiddenDirChars, X, 1))
        Next

        Return strF

    End Function


    ''' <summary>
    ''' Removes rather than replaces each character in Path.GetInvalidFileNameChars, so "a:b.txt"
    ''' becomes "ab.txt". Path separators are in that set as well, so the result holds no directory
    ''' part.
    ''' </summary>
    Public Shared Function MakeValidFileName(ByVal strFile As String) As String

        Dim myChars As Char() = System.IO.Path.GetInvalidFileNameChars()

        For Each ch As Char In myChars
            If strFile.Contains(ch.ToString()) Then
                strFile = strFile.Replace(ch.ToString(), "")
            End If
        Next ch

        Return strFile

    End Function

    ''' <summary>
    ''' Each match is replaced by exactly one character, so the length never changes and the index x
    ''' stays aligned with the string that is being rewritten.
    ''' </summary>
    Public Shared Function WinToDos(ByVal Zeile As String) As String
        'Umlaut-UmCode von Windows in Dos 
        Dim x As Integer
        Dim S As String

        S = Zeile
        For x = 1 To Len(S)
            Select Case Asc(Mid(S, x, 1))
                Case Asc("Ü")
                    S = Left(S, x - 1) & Chr(154) & Mid(S, x + 1)
                Case Asc("Ö")
                    S = Left(S, x - 1) & Chr(153) & Mid(S, x + 1)
                Case Asc("Ä")
                    S = Left(S, x - 1) & Chr(142) & Mid(S, x + 1)
                Case Asc("ü")
                    S = Left(S, x - 1) & Chr(129) & Mid(S, x + 1)
                Case Asc("ö")
                    S = Left(S, x - 1) & Chr(148) & Mid(S, x + 1)
                Case Asc("ä")
                    S = Left(S, x - 1) & Chr(132) & Mid(S, x + 1)
                Case Asc("ß")
                    S = Left(S, x - 1) & Chr(225) & Mid(S, x + 1)
                Case Asc("°")
                    S = Left(S, x - 1) & Chr(248) & Mid(S, x + 1)
                Case Asc("³")
                    S = Left(S, x - 1) & Chr(252) & Mid(S, x + 1)
                Case Asc("²")
                    S = Left(S, x - 1) & Chr(253) & Mid(S, x + 1)
            End Select
        Next x

        Return S

    End Function

    ''' <summary>
    ''' Upper case here means A-Z plus the three upper-case umlauts only.
    ''' </summary>
    Private Shared Function IsGroßbuchstabe(ByVal ch As Char) As Boolean
        Select Case Asc(ch)
            Case Asc("A") To Asc("Z"), Asc("Ä"), Asc("Ö"), Asc("Ü")
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Reduces text to a restricted character set. Umlauts and ß expand to two letters, the
    ''' whitelisted characters pass through, and everything else is dropped. Upper-case umlauts and
    ''' ß are written fully in capitals when the next or previous character is upper case, so
    ''' "ÄRGER" gives "AERGER", "Ärger" gives "Aerger", "STRAßE" gives "STRASSE" and "Straße" gives
    ''' "Strasse".
    ''' </summary>
    Public Shared Function WinToBank(ByVal str As String) As String

        Dim strF As String = ""
        Dim X As Integer
        Dim FoundGroßschreibeMod As Boolean
        Dim IsGroß As Boolean
        Dim strOneChar As String

        Dim CharLen As Integer

        CharLen = Len(str)

        For X = 1 To CharLen
            strOneChar = Mid(str, X, 1)

            ' Looks one character ahead; the last character has no successor and counts as not
            ' followed by a capital.
            If X < CharLen Then
                IsGroß = IsGroßbuchstabe(CChar(Mid(str, X + 1, 1)))
            Else
                IsGroß = False
            End If

            Select Case Asc(strOneChar)
                Case Asc("Ü")
                    If IsGroß Or FoundGroßschreibeMod Then
                        strF = strF & "UE"
                    Else
                        strF = strF & "Ue"
                    End If
                Case Asc("Ö")
                    If IsGroß Or FoundGroßschreibeMod Then
                        strF = strF & "OE"
                    Else
                        strF = strF & "Oe"
                    End If
                Case Asc("Ä")
                    If IsGroß Or FoundGroßschreibeMod Then
                        strF = strF & "AE"
                    Else
                        strF = strF & "Ae"
                    End If
                Case Asc("ü")
                    strF = strF & "ue"
                Case Asc("ö")
                    strF = strF & "oe"
                Case Asc("ä")
                    strF = strF & "ae"
                Case Asc("ß")
                    If IsGroß Or FoundGroßschreibeMod Then
                        strF = strF & "SS"
                    Else
                        strF = strF & "ss"
                    End If
                Case Asc("a") To Asc("z"), _
                    Asc("A") To Asc("Z"), _
                    Asc("0") To Asc("9"), _
                    Asc(" "), Asc("."), Asc(","), Asc("-"), Asc("/"), Asc("+"), Asc(":"), Asc("("), Asc(")"), _
                    Asc("'"), Asc("?")


                    strF = strF & strOneChar
                ' Characters outside the listed sets, such as "&" or "%", are dropped without
                ' replacement.
                Case Else

            End Select
            ' Remembers whether the current character was a capital, so the next iteration can see
            ' its predecessor.
            FoundGroßschreibeMod = IsGroßbuchstabe(CChar(strOneChar))
        Next X

        Return strF

    End Function



    ''' <summary>
    ''' Reverses WinToDos in place through the ByRef argument, one character for one, so the loop
    ''' bound computed at the start stays valid.
    ''' </summary>
    Public Shared Sub DosToWin(ByRef Zeile As String)
        'Umlaut-UmCode von Dos nach Windows
        Dim x As Integer

        For x = 1 To Len(Zeile)
            Select Case Asc(Mid(Zeile, x, 1))
                Case 154
                    Zeile = Left(Zeile, x - 1) + "Ü" + Mid(Zeile, x + 1)
                Case 153
                    Zeile = Left(Zeile, x - 1) + "Ö" + Mid(Zeile, x + 1)
                Case 142
                    Zeile = Left(Zeile, x - 1) + "Ä" + Mid(Zeile, x + 1)
                Case 129
                    Zeile = Left(Zeile, x - 1) + "ü" + Mid(Zeile, x + 1)
                Case 148
                    Zeile = Left(Zeile, x - 1) + "ö" + Mid(Zeile, x + 1)
                Case 132
                    Zeile = Left(Zeile, x - 1) + "ä" + Mid(Zeile, x + 1)
                Case 225
                    Zeile = Left(Zeile, x - 1) + "ß" + Mid(Zeile, x + 1)
                Case 248
                    Zeile = Left(Zeile, x - 1) + "°" + Mid(Zeile, x + 1)
                Case 253
                    Zeile = Left(Zeile, x - 1) + "²" + Mid(Zeile, x + 1)
            End Select
        Next x

    End Sub

    ''' <summary>
    ''' Switches a decimal point to a comma only when the text has points but no commas. "1.5" gives
    ''' "1,5", "1,000.50" (both present) and "1,5" stay unchanged, and "1.000" becomes "1,000".
    ''' </summary>
    Public Shared Function PunktErsetzen(ByVal strBetrag As String) As String
        'Umwandeln von Punkt in Komma

        Dim strC As String
        Dim i As Integer
        Dim Punkt As Boolean
        Dim Komma As Boolean

        For i = 0 To Len(strBetrag) - 1
            strC = Mid(strBetrag, i + 1, 1)
            If strC = "." Then
                Punkt = True
            ElseIf strC = "," Then
                Komma = True
            End If
        Next

        If Punkt And Komma Then 'Geldnotation Englisch
            Return strBetrag
        ElseIf Punkt Then
            Return Replace(strBetrag, ".", ",")
        Else                   'schon Deutsch!
            Return (strBetrag)
        End If


    End Function

    ''' <summary>
    ''' Splits WerteListe on Trennzeichen and fills rows of AnzahlFelderProZeile columns named
    ''' Column1..ColumnN, left to right. For example, "a;b;c;d;e" with 2 columns gives the rows
    ''' (a,b) and (c,d).
    ''' </summary>
    Public Shared Function GetDataTableToString(ByVal WerteListe As String, ByVal Trennzeichen As String, ByVal AnzahlFelderProZeile As Integer) As DataTable
        Dim liste() As String
        Dim i As Integer
        Dim dt As DataTable = New DataTable
        Dim dr As DataRow
        Dim FormerRowID As String = ""
        Dim id As Object = Nothing
        Dim col As Integer
        For i = 1 To AnzahlFelderProZeile
            dt.Columns.Add("Column" & i)
        Next

        liste = WerteListe.Split(Trennzeichen)
        col = 1
        dr = dt.NewRow

        For i = 0 To liste.Count - 1

            dr("Column" & col) = liste(i)
            col += 1
            ' A row is added only when all of its columns are filled, so leftover values that do
            ' not fill a last row (the "e" above) are discarded.
            If col > AnzahlFelderProZeile Then
                dt.Rows.Add(dr)
                col = 1
                dr = dt.NewRow
            End If
        Next
        Return dt

    End Function

    ''' <summary>
    ''' Splits on spaces into at most Anzahl parts, with the remainder kept in the last part, and
    ''' always returns exactly Anzahl entries. For example, "a b c d" with 2 gives {"a", "b c d"}
    ''' and "a" with 3 gives {"a", "", ""}.
    ''' </summary>
    Public Shared Function GetSuchArgumente(ByVal value As String, ByVal Anzahl As Integer) As String()
        Dim i As Integer
        Dim strArgumente() As String
        Dim Argumente(Anzahl - 1) As String
        strArgumente = value.Split(" ", Anzahl, StringSplitOptions.None)
        For Each w As String In strArgumente
            Argumente(i) = w
            i += 1
        Next
        i = 0
        ' Entries that the split did not reach stay Nothing in the new array and are set to ""
        ' here.
        For Each w As String In Argumente
            If w Is Nothing Then Argumente(i) = ""
            i += 1
        Next

        GetSuchArgumente = Argumente

    End Function


    ''' <summary>
    ''' Returns everything up to and including the last "\" ("C:\a\b.txt" gives "C:\a\"); without
    ''' any backslash the whole input comes back.
    ''' </summary>
    Public Shared Function GetPathName(ByVal FullFileName As String) As String

        Dim i As Integer
        Dim strF As String

        strF = FullFileName
        For i = Len(FullFileName) To 1 Step -1
            If Mid(FullFileName, i, 1) = "\" Then
                strF = Left(FullFileName, i)
                Exit For
            End If
        Next
        GetPathName = strF


    End Function

    ''' <summary>
    ''' Returns the part after the last "\" ("C:\a\b.txt" gives "b.txt"); without a backslash the
    ''' whole input is treated as the file name.
    ''' </summary>
    Public Shared Function GetFileName(ByVal FullFileName As String) As String

        Dim i As Integer
        Dim strF As String

        strF = FullFileName
        For i = Len(FullFileName) To 1 Step -1
            If Mid(FullFileName, i, 1) = "\" Then
                strF = Right(FullFileName, Len(FullFileName) - i)
                Exit For
            End If
        Next
        GetFileName = strF


    End Function

    Public Shared Function Maximum(ByVal x1 As String, ByVal x2 As String) As String
        Try
            If (NZ(x1) And NZ(x2)) <> 0 Then
                Maximum = ""
            ElseIf NZ(x1) Then
                Maximum = x2
            ElseIf NZ(x2) Then
                Maximum = x1
            Else
                If x1 < x2 Then
                    Maximum = x2
                Else
                    Maximum = x1
                End If
            End If
        Catch ex As Exception
            ' Any exception during the comparison makes the result "" and shows the exception text
            ' in a message box.
            Maximum = ""
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Decrements the last character like a counter, borrowing from the prefix. "B0" gives "A9" and
    ''' "C" gives "B". A '0' wraps to '9' and an 'A' wraps to 'Z', each with a recursive decrement
    ''' of the prefix.
    ''' </summary>
    Public Shared Function DecString(ByVal st As String) As String

        Dim i As Integer
        Dim x As Object
        Dim Str1 As String


        If Len(st) = 0 Then
            DecString = ""
            Exit Function
        Else
            i = Len(st)
            x = Mid(st, i, 1)
            If IsNumeric(x) Then
                x = x - 1
                ' Digits are handled numerically: x is the character's value minus one, and a
                ' negative value signals a borrow.
                If x < 0 Then
                    If i > 1 Then
                        x = "9"
                        Str1 = Mid(st, 1, i - 1)
                        st = DecString(Mid(st, 1, i - 1))
                        ' The recursive call can change the prefix length, so i is moved by the
                        ' difference to keep pointing just past the new prefix.
                        i = i + Len(st) - Len(Str1)
                        If Len(st) = 0 Then
                            DecString = ""
                            Exit Function
                        End If
                    Else
                        st = x
                    End If
                End If
            Else
                ' Letters move one code point down; only 'A' (which reaches '@') triggers a
                ' borrow, while lower-case letters never wrap.
                x = Chr(Asc(x) - 1)
                If Asc(x) = Asc("@") Then
                    If i > 1 Then
                        x = "Z"
                        Str1 = Mid(st, 1, i - 1)
                        st = DecString(Mid(st, 1, i - 1))
                        i = i + Len(st) - Len(Str1)
                        If Len(st) = 0 Then
                            DecString = ""
                            Exit Function
                        End If
                    Else
                        st = x
                    End If
                End If
            End If

            If i > 1 Then
                st = Mid(st, 1, i - 1) & Trim(x)
            Else
                st = x
            End If
            DecString = st

        End If

    End Function

    ''' <summary>
    ''' Increments the last character with carry into the prefix. "A9" gives "B0", "AZ" gives "BA"
    ''' and "99" gives "100". Empty input returns "".
    ''' </summary>
    Public Shared Function IncString(ByVal st As String) As String

        Dim i As Integer
        Dim x As Object
        Dim Str1 As String
        Dim res As String

        res = ""

        If Len(st) = 0 Then
        Else

            Try
                i = Len(st)

                x = Mid(st, i, 1)
                If IsNumeric(x) Then
                    x = x + 1
                    ' A digit above 9 means a carry: this position becomes 0 and the prefix is
                    ' incremented recursively. A single digit 9 becomes the number 10, which is
                    ' what lets "9" and "99" grow in length.
                    If x > 9 Then
                        If i > 1 Then
                            x = 0
                            Str1 = Mid(st, 1, i - 1)
                            st = IncString(Mid(st, 1, i - 1))
                            ' The prefix may have grown by the carry (for example "9" to "10"), so
                            ' i is shifted by the length difference before the final splice.
                            i = i + Len(st) - Len(Str1)
                            If Len(st) = 0 Then
                                Return res
                            End If
                        Else
                            st = x
                        End If
                    End If
                Else
                    ' Only upper-case 'Z' (which reaches '[') wraps to 'A' with a carry;
                    ' lower-case 'z' becomes '{' without a carry.
                    x = Chr(Asc(x) + 1)
                    If Asc(x) = Asc("[") Then
                        If i > 1 Then
                            x = "A"
                            Str1 = Mid(st, 1, i - 1)
                            st = IncString(Mid(st, 1, i - 1))
                            i = i + Len(st) - Len(Str1)
                            If Len(st) = 0 Then
                                Return res
                            End If
                        Else
                            st = x
                        End If
                    End If
                End If
                If i > 1 Then
                    st = Mid(st, 1, i - 1) & Trim(x)
                Else
                    st = x
                End If

            Catch ex As Exception

            End Try
        End If
        res = st
        Return res

    End Function

    ''' <summary>
    ''' Increments every character on its own, without carry, keeping the first character of each
    ''' IncString result, so "AB1" becomes "BC2".
    ''' </summary>
    Public Shared Function IncStringAlleZeichen(ByVal st As String) As String

        Dim i As Integer
        Dim StCH() As Char
        StCH = st

        i = 0
        For Each ch As Char In st
            StCH(i) = IncString(CStr(ch))
            i += 1
        Next

        IncStringAlleZeichen = New String(StCH)

    End Function


    ''' <summary>
    ''' Appends one numeric column to SQL text. For an update, ",Feld=value" goes to Feldst; for an
    ''' insert, ",Feld" goes to Feldst and ",value" to Valuest. Every fragment starts with a comma,
    ''' so the caller's accumulated strings begin with one.
    ''' </summary>
    Public Shared Sub sql_NullPruefenundBasteln_Num(ByRef Feldst As String, ByRef Valuest As String, _
                                                          ByVal Feld As String, ByVal FeldWert As Object, _
                                                          ByVal UpdateSatz As Boolean, _
                                                          Optional ByVal LeerFeldSchreiben As Boolean = False)

        Try


            Const PfxNull As Integer = 0

            Dim strValue As Double

            ' DBNull, Nothing and blank strings all become 0 before the emptiness check below.
            If IsDBNull(FeldWert) Then
                strValue = 0
            Else
                If IsStringLeer(FeldWert) Then
                    strValue = 0
                Else
                    strValue = CDbl(FeldWert)
                End If

            End If

            If UpdateSatz Then
                ' When UtilInt.NumLeer reports the value as empty, the column is written as 0 only
                ' if LeerFeldSchreiben is set; otherwise it is left out of the statement entirely.
                If UtilInt.NumLeer(strValue) Then
                    If LeerFeldSchreiben Then 'Oracle???
                        Feldst = Feldst & "," & Feld & "=" & PfxNull
                    Else
                        Exit Sub
                    End If
                Else
                    ' The Double is converted to text in the current culture, and ReplaceKomma
                    ' turns a decimal comma into the dot that SQL expects (1,5 becomes 1.5).
                    Feldst = Feldst & "," & Feld & "=" & ReplaceKomma(strValue)
                End If
            Else

                If UtilInt.NumLeer(strValue) Then
                    If LeerFeldSchreiben Then
                        Feldst = Feldst & "," & Feld
                        Valuest = Valuest & "," & PfxNull
                    End If
                Else
                    Feldst = Feldst & "," & Feld
                    Valuest = Valuest & "," & ReplaceKomma(strValue)
                End If
            End If
        Catch ex As Exception
            ' Errors are reported through message boxes and not rethrown, so the caller continues
            ' with whatever Feldst and Valuest hold.
            MsgBox("sqlNumBasteln")
            MsgBox(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Appends one text column as a quoted SQL literal. Single quotes are doubled, so O'Neil
    ''' becomes 'O''Neil'. Update and insert fragments are built the same way as in the numeric
    ''' variant.
    ''' </summary>
    Public Shared Sub sql_NullPruefenundBasteln_String(ByRef Feldst As String, ByRef Valuest As String, _
                                                              ByVal Feld As String, ByVal FeldWert As Object, _
                                                              ByVal UpdateSatz As Boolean, _
                                                              Optional ByVal LeerFeldSchreiben As Boolean = False)


        If UpdateSatz Then
            ' Nothing is not DBNull, so it is written as an empty literal ''. Only a DBNull value
            ' depends on LeerFeldSchreiben.
            If Not IsDBNull(FeldWert) Then
                Feldst = Feldst & "," & Feld & "='" & Replace(CStr(NZ(FeldWert)), "'", "''") & "'"
            Else
                If LeerFeldSchreiben Then
                    Feldst = Feldst & "," & Feld & "=''"
                End If
            End If

        Else
            ' For inserts, blank values are always skipped and LeerFeldSchreiben has no effect.
            If Not IsStringLeer(FeldWert) Then
                Feldst = Feldst & "," & Feld
                Valuest = Valuest & ",'" & Replace(CStr(NZ(FeldWert)), "'", "''") & "'"
            End If
        End If


    End Sub

    Public Shared Function IsRTFText(ByVal strH As String) As Boolean

        ' A case-sensitive check for the "{\rtf" header; Nothing and strings shorter than five
        ' characters count as plain text.
        Return strH IsNot Nothing AndAlso strH.Length >= 5 AndAlso Left(strH, 5) = "{\rtf"

    End Function


    Public Shared Function AppendString(ByVal strW As String, ByVal strAppend As String) As String

        Dim rtfHTML As RichTextBox
        Dim rtfAppend As RichTextBox
        Dim strMerge As String

        ' When neither part is RTF, the parts are simply concatenated. Otherwise the parts are
        ' merged through hidden RichTextBox controls, and the result is RTF.
        If Microsoft.VisualBasic.Left(strW, 5) = "{\rtf" Or Microsoft.VisualBasic.Left(strAppend, 5) = "{\rtf" Then
            rtfHTML = New RichTextBox
            rtfAppend = New RichTextBox

            'Zuweisung des Originaltexts an die RichTextBox
            If Microsoft.VisualBasic.Left(strW, 5) = "{\rtf" Then
                rtfHTML.Rtf = strW
            Else
                rtfHTML.Text = strW
            End If

            'Zuweisung der den Text anhängenden RichTextBox
            If Microsoft.VisualBasic.Left(strAppend, 5) = "{\rtf" Then
                rtfAppend.Rtf = strAppend

                'anhängen des Formatierten Texts
                rtfHTML.SelectionStart = Microsoft.VisualBasic.Len(rtfHTML.Text)
                rtfHTML.SelectionLength = Microsoft.VisualBasic.Len(rtfAppend.Text)
                rtfAppend.SelectAll()
                rtfHTML.SelectedRtf = rtfAppend.SelectedRtf

                'Übergeben des kompletten formatierten Strings zurück an den String
                rtfHTML.Rtf = rtfHTML.Rtf + strAppend

            Else
                'anhängen des Nicht formatierten Texts 
                rtfHTML.AppendText(strAppend)
            End If

            strMerge = rtfHTML.Rtf

            AppendString = strMerge
        Else
            AppendString = strW + strAppend
        End If

    End Function

    ''' <summary>
    ''' Extracts the plain text of RTF input through a RichTextBox; non-RTF input is returned
    ''' unchanged.
    ''' </summary>
    Public Shared Function RTF2ASCII(ByVal RTFText As String) As String
        Dim rtfHTML As RichTextBox

        rtfHTML = New RichTextBox
        If UtilString.IsRTFText(RTFText) Then
            rtfHTML.Rtf = RTFText
            RTF2ASCII = rtfHTML.Text()
        Else
            RTF2ASCII = RTFText
        End If

    End Function


    ''' <summary>
    ''' Wraps plain text in RTF produced by a RichTextBox; text that is already RTF is returned
    ''' unchanged.
    ''' </summary>
    Public Shared Function ANSI2RTF(ByVal ANSIText As String) As String
        Dim rtfHTML As RichTextBox

        rtfHTML = New RichTextBox
        If Not IsRTFText(ANSIText) Then
            rtfHTML.Text = ANSIText
            ANSI2RTF = rtfHTML.Rtf()
        Else
            ANSI2RTF = ANSIText
        End If

    End Function

    ''' <summary>
    ''' Concatenates the parts. When any part is RTF, everything is merged into one RTF document:
    ''' rtfHTML(0) collects the result, and rtfHTML(1) is reused to load each further part.
    ''' NichtRTFUseFont, when given, is applied to the plain-text parts only.
    ''' </summary>
    Public Shared Function ConcatStrings(ByVal Anhängen() As String, Optional ByVal NichtRTFUseFont As IRTFFontInfo = Nothing) As String
        Dim i As Integer
        Dim strC As String
        Dim FindRTF As Boolean
        Dim rtfHTML(1) As RichTextBox

        ' A single RTF part anywhere in the array switches the whole concatenation to RTF mode.
        For i = 0 To UBound(Anhängen)
            FindRTF = FindRTF OrElse IsRTFText(Anhängen(i))
        Next

        If Not FindRTF Then
            ' Anhängen needs at least one element, because element 0 is read directly.
            strC = Anhängen(0)
            For i = 1 To UBound(Anhängen)
                strC = strC & Anhängen(i)
            Next

        Else

            For i = 0 To 1
                rtfHTML(i) = New RichTextBox
            Next

            If Not IsRTFText(Anhängen(0)) Then
                rtfHTML(0).Text = Anhängen(0)

                If NichtRTFUseFont IsNot Nothing Then
                    With rtfHTML(0)
                        .SelectionStart = 0
                        .SelectionLength = .TextLength

                        Dim fs As System.Drawing.FontStyle = Drawing.FontStyle.Regular

                        ' Bold replaces Regular and Italic is ORed in, so both flags together give
                        ' Bold | Italic.
                        If NichtRTFUseFont.RTF_FontBold Then fs = FontStyle.Bold
                        If NichtRTFUseFont.RTF_FontItalic Then fs = fs Or FontStyle.Italic
                        .SelectionFont = New Font(NichtRTFUseFont.RTF_Font, NichtRTFUseFont.RTF_FontSize, fs)
                    End With
                End If
            Else
                rtfHTML(0).Rtf = Anhängen(0)
            End If

            For i = 1 To UBound(Anhängen)
                If IsRTFText(Anhängen(i)) Then
                    rtfHTML(1).Rtf = Anhängen(i)
                Else
                    rtfHTML(1).Text = Anhängen(i)
                    If NichtRTFUseFont IsNot Nothing Then
                        With rtfHTML(1)
                            .SelectionStart = 0
                            .SelectionLength = .TextLength

                            Dim fs As System.Drawing.FontStyle = Drawing.FontStyle.Regular

                            If NichtRTFUseFont.RTF_FontBold Then fs = FontStyle.Bold
                            If NichtRTFUseFont.RTF_FontItalic Then fs = fs Or FontStyle.Italic
                            .SelectionFont = New Font(NichtRTFUseFont.RTF_Font, NichtRTFUseFont.RTF_FontSize, fs)
                        End With
                    End If

                End If

                ' Selects the whole current part and inserts its RTF at the end of the collector,
                ' which keeps each part's own formatting.
                rtfHTML(1).SelectionStart = 0
                rtfHTML(1).SelectionLength = rtfHTML(1).TextLength 'markiern des aktuellen Textes

                rtfHTML(0).SelectionStart = rtfHTML(0).TextLength 'ab Ende einfügen

                rtfHTML(0).SelectedRtf = rtfHTML(1).SelectedRtf
            Next

            strC = rtfHTML(0).Rtf

        End If

        ConcatStrings = strC

    End Function

    ''' <summary>
    ''' Joins the non-empty parts with Trennzeichen and removes the trailing separator, so ("; ",
    ''' "a", "", "b") gives "a; b". No part may be Nothing, since .ToString is called on each one.
    ''' </summary>
    Public Shared Function ConcatStringsMitTrennzeichen(ByVal Trennzeichen As String, ParamArray strAnhängen() As String) As String
        Dim i As Integer
        Dim st As String

        st = ""

        For i = 0 To UBound(strAnhängen)
            If strAnhängen(i).ToString <> "" Then st = st & strAnhängen(i) & Trennzeichen
        Next i
        If st <> "" Then
            ConcatStringsMitTrennzeichen = Left(st, Len(st) - Len(Trennzeichen))
        Else
            ConcatStringsMitTrennzeichen = ""
        End If


    End Function

    ''' <summary>
    ''' Splits RTF text at the first occurrence of ch in its plain text. The returned RTF keeps only
    ''' the text before the marker, and S receives the RTF that remains after the leading text is
    ''' deleted. Without a match, S is returned and S is set to "".
    ''' </summary>
    Public Shared Function CutBeforeCharRTF(ByRef S As String, ByVal ch As String) As String

        Dim STR1, str2 As String
        Dim j As Integer
        Dim rtfHTML As RichTextBox

        rtfHTML = New RichTextBox
        rtfHTML.Rtf = S
        ' The search is case-insensitive and runs on the rendered text, so RTF control words
        ' cannot match ch.
        j = InStr(rtfHTML.Text, ch, CompareMethod.Text)

        If j > 0 Then

            ' Deletes the first j + Len(ch) characters of the plain text, keeping the formatting
            ' of what follows.
            rtfHTML.SelectionStart = 0
            rtfHTML.SelectionLength = j + Len(ch)
            rtfHTML.SelectedRtf = ""
            str2 = rtfHTML.Rtf

            ' Reloads the original, because the copy above was modified, and then deletes
            ' everything from the marker position on.
            rtfHTML.Rtf = S
            rtfHTML.SelectionStart = j - 1
            rtfHTML.SelectionLength = Len(S)
            rtfHTML.SelectedText = ""

            STR1 = rtfHTML.Rtf

            CutBeforeCharRTF = STR1
            S = str2
        Else
            CutBeforeCharRTF = S
            S = ""
        End If

    End Function

    ''' <summary>
    ''' Returns the content between the first &lt;Tag&gt; and its matching &lt;/Tag&gt;, counting
    ''' nested tags of the same name; XMLString is left unchanged.
    ''' </summary>
    Public Shared Function GetXMLElement(ByRef XMLString As String, ByVal Tag As String) As String

        GetXMLElement = CutBetweenChar(XMLString, "<" & Tag & ">", "</" & Tag & ">")

    End Function


    ''' <summary>
    ''' With "l", returns the text before the first ch (case-insensitive) and leaves the text after
    ''' it in s. Without a match, the whole of s is returned and s becomes "". "r" works from the
    ''' last match, and any other StartFrom returns s unchanged.
    ''' </summary>
    Public Shared Function CutBeforeChar(ByRef s As String, ByVal ch As String, Optional ByVal StartFrom As String = "l") As String

        If IsRTFText(s) Then
            CutBeforeChar = CutBeforeCharRTF(s, ch)
        Else

            Dim j As Integer

            If StartFrom = "l" Then
                j = InStr(s, ch, CompareMethod.Text)

                If j = 0 Then
                    CutBeforeChar = s
                    s = ""
                Else
                    CutBeforeChar = Mid(s, 1, j - 1)
                    ' Mid with 30000 keeps at most 30000 characters of the remainder in s.
                    s = Mid(s, j + Len(ch), 30000)
                End If
            ElseIf StartFrom = "r" Then
                Dim rstr As String
                Dim rch As String
                Dim rret As String


                ' Reverses both strings and cuts from the left. For s = "a,b,c" with "," this
                ' returns "c" and leaves "a,b" in s.
                rstr = StrReverse(s)
                rch = StrReverse(ch)
                rret = CutBeforeChar(rstr, rch, "l")
                s = StrReverse(rstr)
                rret = StrReverse(rret)

                CutBeforeChar = rret
            Else
                CutBeforeChar = s
            End If

        End If

    End Function

    ''' <summary>
    ''' Cuts the leading run of characters that all occur in GültigeZeichen. For example, "123abc"
    ''' with digits returns "123" and leaves "abc". When the first character is not valid, "" is
    ''' returned and s is unchanged. "r" cuts the trailing run instead.
    ''' </summary>
    Public Shared Function CutBeforeCharNotLike(ByRef s As String, ByVal GültigeZeichen As String, Optional ByVal StartFrom As String = "l") As String

        Dim i As Integer
        If StartFrom = "l" Then

            For i = 1 To s.Length
                If GültigeZeichen.IndexOf(Mid(s, i, 1)) = -1 Then
                    i = i - 1
                    Exit For
                End If
            Next

            ' i is the length of the valid run: one less than the first invalid position, or
            ' s.Length + 1 when every character is valid, in which case s ends up as "".
            If i > 0 Then
                CutBeforeCharNotLike = Mid(s, 1, i)
                s = Mid(s, i + 1, s.Length)
            Else
                Return String.Empty
            End If

        ElseIf StartFrom = "r" Then

            Dim rstr As String
            Dim rret As String

            rstr = StrReverse(s)
            rret = CutBeforeCharNotLike(rstr, GültigeZeichen, "l")
            s = StrReverse(rstr)
            Return StrReverse(rret)
        Else
            Return s
        End If
    End Function

    ''' <summary>
    ''' Counts non-overlapping, case-sensitive occurrences ("aaaa" with "aa" gives 2), because each
    ''' search resumes after the end of the previous match. ch must be non-empty.
    ''' </summary>
    Public Shared Function CountStringInString(ByVal str As String, ByVal ch As String) As Integer

        Dim AnzahlZeichen As Integer
        Dim j, i As Integer

        AnzahlZeichen = Len(ch)
        i = 1
        j = 0
        Do

            If InStr(i, str, ch, CompareMethod.Binary) > 0 Then
                j = j + 1
                i = InStr(i, str, ch, CompareMethod.Binary) + AnzahlZeichen
            Else
                Return j
            End If

        Loop

    End Function


    Public Shared Function CutBetweenChar(ByRef S As String, ByVal ChLinks As String, ByVal ChRechts As String) As String

        Return CutBetweenChar(S, ChLinks, ChRechts, False)

    End Function


    ''' <summary>
    ''' Returns the text between the first ChLinks and its matching ChRechts, counting nested pairs.
    ''' For "&lt;a&gt;&lt;a&gt;x&lt;/a&gt;&lt;/a&gt;" the result is "&lt;a&gt;x&lt;/a&gt;".
    ''' Unbalanced input returns "", and so does input without ChLinks.
    ''' </summary>
    Public Shared Function CutBetweenChar(ByRef S As String, ByVal ChLinks As String, ByVal ChRechts As String, ByVal AusSourceEntfernen As Boolean) As String
        'returnt Zeichen zwischen Zeichenkette ChLinks und ChRechts

        Dim i As Long
        Dim w As Long
        Dim j, r, II As Long
        Dim strRes As String

        j = InStr(S, ChLinks, CompareMethod.Binary)
        If j = 0 Then
            Return ""
        End If

        ' w is the nesting depth. Each opening marker raises it, each closing marker lowers it,
        ' and reaching 0 marks the matching close at i.
        w = 1 'Workvariable für die Startklammern
        r = Len(ChLinks)
        II = Len(ChRechts)

        For i = j + 1 To Len(S)

            ' Identical delimiters cannot nest, so the next occurrence closes. Without one, i runs
            ' past the end and the rest of the string is returned ("|xy" gives "xy").
            If ChLinks = ChRechts Then
                If Mid(S, i, r) = ChLinks Then Exit For
            Else
                If Mid(S, i, r) = ChLinks Then
                    w = w + 1
                ElseIf Mid(S, i, II) = ChRechts Then
                    w = w - 1
                End If
                If w = 0 Then Exit For
            End If

        Next i

        If w = 0 Or ChLinks = ChRechts Then
            strRes = Mid(S, j + Len(ChLinks), i - j - Len(ChLinks))
            If AusSourceEntfernen Then
                ' Replace removes every occurrence of the complete bracketed text, not only the
                ' one that was found.
                S = Replace(S, ChLinks & strRes & ChRechts, "")
            End If
            Return strRes
        Else
            Return ""
        End If


    End Function


    ''' <summary>
    ''' Parses free-form German date and time input. It accepts keywords (HEUTE, GESTERN, MORGEN and
    ''' their VOR/ÜBER chains), weekday abbreviations with an optional week offset, AQ/EQ quarter
    ''' bounds, KW week numbers, +n/-n day offsets, dotted dates and compact digit forms. A time
    ''' part can follow after a space.
    ''' </summary>
    Public Shared Function FormatAsDate(ByVal InputString As String, _
                          ByVal VorgabeDatum As Date, Optional ByVal EnthältDatum As Boolean = True, _
                          Optional ByVal EnthältUhrzeit As Boolean = True) As Date
        ' Runtime errors skip the failing statement and execution continues, so callers get no
        ' exception from bad input.
        On Error Resume Next
        Dim st, STR1, STR2, STR3 As String
        Dim t1, t2, t3 As Integer
        Dim d As Date
        Dim tag As Byte
        Dim OldErrorHandlerSet As Boolean = False


        st = Trim(InputString)
        st = st.ToUpper()


        ' Empty input means "now" when both a date and a time are wanted, and "today" otherwise.
        If st.Length = 0 Then
            If EnthältDatum AndAlso EnthältUhrzeit = True Then
                Return Date.Now()
            Else
                Return Date.Today
            End If
            'Formate: HH:MM / 6 Ziffern(hhmmss)/ HHMM
        ElseIf EnthältUhrzeit AndAlso EnthältDatum = False Then
            ' Time-only mode: the digits are split into groups at each non-digit character.
            ' Consecutive separators advance the group index more than once and leave empty groups
            ' behind.
            Dim strZeitKomponenten(5) As String

            'bereinigen unsinniger Strings/Zahlen
            t2 = 1
            For t1 = 1 To st.Length
                Select Case Mid(st, t1, 1)
                    Case "0" To "9"
                        strZeitKomponenten(t2) = strZeitKomponenten(t2) & Mid(st, t1, 1)

                    Case Else
                        t2 = t2 + 1
                End Select
            Next

            If strZeitKomponenten(1) <> "" Then
                ' A first group of three or four digits is read as HHMM: "1430" gives 14:30. If
                ' the first two digits exceed 23, it is read as HMM, so "930" gives 9:30.
                If strZeitKomponenten(1).Length > 2 Then
                    If Left(strZeitKomponenten(1), 2) <= 23 AndAlso _
                        Mid(strZeitKomponenten(1), 3, 2) <= 59 Then
                        Return TimeSerial(Left(strZeitKomponenten(1), 2), Mid(strZeitKomponenten(1), 3, 2), 0)
                    ElseIf Mid(strZeitKomponenten(1), 2, 2) <= 59 Then
                        Return TimeSerial(Left(strZeitKomponenten(1), 1), Mid(strZeitKomponenten(1), 2, 2), 0)
                    End If

                Else
                    ' Short groups are read as hours, minutes and seconds, so "8:15:30" gives
                    ' 08:15:30.
                    Return TimeSerial(strZeitKomponenten(1), strZeitKomponenten(2), strZeitKomponenten(3))
                End If
            End If

            Return TimeSerial(0, 0, 0)

        End If

        Dim strTeile() As String
        Dim strUhr As String = ""

        ' Looks for a time token among the space-separated words; the last match wins. "9" becomes
        ' "9:00" and "1430" becomes "14:30".
        strTeile = st.Split(" ")

        For Each myStr As String In strTeile

            If InStr(myStr, ":") > 0 Then
                strUhr = myStr
            ElseIf IsNumeric(myStr) Then
                If Val(myStr) <= 24 AndAlso Val(myStr) >= 0 Then
                    strUhr = myStr & ":00"
                ElseIf Val(myStr) <= 2400 AndAlso Val(myStr) >= 100 Then
                    strUhr = Left(myStr, myStr.Length - 2) & ":" & Right(myStr, 2)
                End If
            End If
        Next

        ' A bare four-digit time, such as "0830", is checked by text comparison of its hour and
        ' minute halves.
        If EnthältUhrzeit AndAlso st.Length = 4 AndAlso _
                IsNumeric(st) AndAlso IsNumeric(Left(st, 1)) AndAlso IsNumeric(Mid(st, 2, 1)) AndAlso _
               Left(st, 2) >= "00" AndAlso Left(st, 2) <= "23" AndAlso _
               Right(st, 2) >= "00" AndAlso Right(st, 2) <= "59" Then
            Return TimeSerial(Left(st, 2), Right(st, 2), 0)
        ElseIf Left(st, 5) = "HEUTE" Then

            Return Today.Date()
        ElseIf InStr(st, "VORGESTERN") > 0 Then
            ' Each "VOR" adds a day: "VORGESTERN" contains one and gives -2, while "VORVORGESTERN"
            ' gives -3.
            Return DateAdd(DateInterval.Day, -1 - CountStringInString(st, "VOR"), Today.Date)

        ElseIf st = "GESTERN" Then
            Return DateAdd(DateInterval.Day, -1, Today.Date)
        ElseIf InStr(st, "ÜBERMORGEN") > 0 Then
            If strUhr <> "" Then
                ' Each "ÜBER" adds a day to tomorrow ("ÜBERMORGEN" gives +2); a parsable time
                ' token is attached to that date.
                d = DateAdd(DateInterval.Day, 1 + CountStringInString(st, "ÜBER"), Today.Date)
                If Date.TryParse(d.ToShortDateString() & " " & strUhr, d) Then
                    Return d
                Else
                    Return DateAdd(DateInterval.Day, 1 + CountStringInString(st, "ÜBER"), Today.Date)
                End If
            Else
                Return DateAdd(DateInterval.Day, 1 + CountStringInString(st, "ÜBER"), Today.Date)

            End If
        ElseIf InStr(st, "MORGEN") > 0 Then
            If strUhr <> "" Then
                ' Matches any input that contains MORGEN and was not caught by the ÜBER check
                ' above, so "MORGEN 1430" gives tomorrow at 14:30.
                d = DateAdd(DateInterval.Day, 1, Today.Date)
                If Date.TryParse(d.ToShortDateString() & " " & strUhr, d) Then
                    Return d
                Else
                    Return DateAdd(DateInterval.Day, 1, Today.Date)
                End If
            Else
                Return DateAdd(DateInterval.Day, 1, Today.Date)
            End If
        ElseIf st.Length > 0 AndAlso InStr("SO;MO;DI;MI;DO;FR;SA;", Left(st, 2)) > 0 Then
            'Montag hindurch Sonntag + Zahl
            tag = InStr("SO;MO;DI;MI;DO;FR;SA;", Left(st, 2) & ";") \ 3 + 1  '1-7 Sonntag-Samstag 1-7!
            ' tag maps SO..SA to 1..7 by position \ 3 + 1 ("MI" at 10 gives 4), which matches
            ' Weekday's Sunday-first numbering. t1 is the number after the two letters.
            t1 = Val(Mid(st, 3, 10))
            If tag > 0 Then
                'Beginne mit diesem Tag!
                d = Today
                ' Picks the next occurrence of that weekday. On a Wednesday, "FR" gives +2 days
                ' and "MI" gives +7 days, because today's own weekday counts as already passed.
                If tag > Weekday(d) Then
                    'nächste Woche!
                    d = DateAdd(DateInterval.Day, tag - Weekday(d), d)
                Else
                    'diese Woche nicht mehr mölich---nächste Woche!
                    d = DateAdd(DateInterval.Day, 7 - Weekday(d) + tag, d)
                End If

                ' "MO2" means the second upcoming Monday (+7 days); 0 or no number keeps the first
                ' one, and a negative number moves back.
                If t1 > 0 Then
                    d = DateAdd(DateInterval.Day, (t1 - 1) * 7, d)
                Else
                    d = DateAdd(DateInterval.Day, t1 * 7, d)
                End If

                ' Adds the hour, minute and second of the time token to the chosen day.
                If strUhr <> "" Then
                    Dim dummyZeit As Date = Date.Parse(strUhr)
                    d = d.AddHours(dummyZeit.Hour)
                    d = d.AddMinutes(dummyZeit.Minute)
                    d = d.AddSeconds(dummyZeit.Second)
                End If
                Return CDate(d)
            End If

        End If

        ' AQ and EQ take the quarter number from the last character when it is 1 to 4; otherwise
        ' the current quarter is used.
        If Left(st.ToUpper, 2) = "AQ" Then
            If Right(st.ToUpper, 1) >= 1 And Right(st, 1) <= 4 Then
                d = UtilDate.GetAnfangDatumZuQuartal(CByte(Right(st, 1)))
            Else
                d = UtilDate.GetAnfangDatumZuQuartal(UtilDate.GetQuartalNr(Date.Today))
            End If
        ElseIf Left(st.ToUpper, 2) = "EQ" Then
            If Right(st, 1) >= 1 And Right(st, 1) <= 4 Then
                d = UtilDate.GetEndeDatumZuQuartal(CByte(Right(st, 1)))
            Else
                d = UtilDate.GetEndeDatumZuQuartal(UtilDate.GetQuartalNr(Date.Today))
            End If
        ElseIf Left(st.ToUpper, 2) = "KW" Then
            'Maske: KW1 Donnerstag 04 -> nächsten Donnerstag in der ersten Kalenderwoche des aktuellen Jahres 20040101!
            Dim kw As Byte
            Dim jmd As Integer
            Dim strKWTeile(2) As String
            Dim iZ As Integer
            Dim i As Integer


            ' After "KW", up to three space-separated tokens are consumed: a weekday abbreviation,
            ' then the week and optionally the year as numbers, so "KW12 DO" means Thursday of
            ' week 12.
            st = Trim(Mid(st, 3, 50))

            tag = 1
            t1 = 0
            t2 = 0

            For i = 0 To 2
                STR1 = Trim(CutBeforeChar(st, " "))
                If STR1 <> "" And InStr("MO;DI;MI;DO;FR;SA;SO;", STR1.ToUpper() & ";") > 0 Then
                    ' This list starts with Monday, so here MO = 1 and SO = 7, unlike the
                    ' Sunday-first list used for bare weekday input above.
                    tag = InStr("MO;DI;MI;DO;FR;SA;SO;", STR1.ToUpper() & ";") \ 3 + 1
                ElseIf IsNumeric(STR1) Then
                    strKWTeile(t1) = STR1
                    t1 = t1 + 1
                End If
            Next

            ' With only a week number, the current year is used. A missing year also reads as 0,
            ' which the rule below maps to the current year.
            If t1 = 1 Then
                jmd = Today.Year
            Else
                jmd = Val(strKWTeile(1))
            End If

            kw = Val(strKWTeile(0))
            ' Two-digit years of 80 and above become 19xx, 0 becomes the current year, and the
            ' others become 20xx.
            If jmd < 100 Then
                If jmd >= 80 Then
                    jmd = jmd + 1900
                Else
                    If jmd = 0 Then
                        jmd = jmd + Today.Year
                    Else
                        jmd = jmd + 2000
                    End If
                End If
            End If

            ' Week numbers outside 1..53 leave d unset.
            If kw >= 1 And kw <= 53 Then
                d = UtilDate.KalenderTag(tag, kw, jmd)
            End If

        ElseIf Left(st, 1) = "-" Then
            ' "-3" means three days before today and "+3" three days after it.
            d = DateAdd(DateInterval.Day, -Val(Mid(st, 2, 10)), Date.Today)
        ElseIf Left(st, 1) = "+" Then
            d = DateAdd(DateInterval.Day, Val(Mid(st, 2, 10)), Date.Today)
        Else
            ' Dotted dates, with commas accepted as dots: "18.3.24 10:00" gives day 18, month 3
            ' and year 2024; the time part after the space is parsed by a recursive call.
            st = Replace(st, ",", ".")
            t1 = InStr(st, ".")
            If t1 > 0 Then
                Dim jahr As Integer
                STR1 = CutBeforeChar(st, " ")
                t2 = Val(CutBeforeChar(STR1, "."))
                t3 = Val(CutBeforeChar(STR1, "."))
                jahr = Val(STR1)
                ' Here two-digit years above 30 become 19xx; the threshold differs from the KW
                ' branch.
                If jahr < 100 Then
                    If jahr > 30 Then
                        jahr = jahr + 1900
                    Else
                        If jahr = 0 Then
                            jahr = Today.Year
                        Else
                            jahr = jahr + 2000
                        End If
                    End If
                End If
                If Trim(st) <> "" Then
                    d = CDate(DateSerial(jahr, t3, t2) & " " & FormatAsDate(st, Now(), True, True))
                Else
                    d = DateSerial(jahr, t3, t2)
                End If
            Else
                ' Digits without dots: four give DDMM in the current year (date-only mode), six
                ' give DDMMYY in 20YY, and eight give DDMMYYYY, which is rewritten with dots and
                ' parsed again.
                If Len(st) = 4 AndAlso EnthältUhrzeit = False AndAlso EnthältDatum = True Then
                    Return DateSerial(Year(Date.Today), Mid(st, 3, 2), Left(st, 2))

                ElseIf Len(st) = 6 AndAlso Mid(st, 3, 1) <> ":" Then
                    Return DateSerial(2000 + Right(st, 2), Mid(st, 3, 2), Left(st, 2))

                ElseIf Len(st) = 8 AndAlso Mid(st, 3, 1) <> ":" Then
                    st = Left(st, 2) & "." & Mid(st, 3, 2) & "." & Right(st, 4)
                    Return FormatAsDate(st, VorgabeDatum, True, True)

                ElseIf Len(st) = 13 Or Len(st) = 11 Then
                    'Maske 18.03.2003 oder 18.03.2003 10:00
                    Dim STR As String
                    STR = st
                    ' For inputs of length 11 or 13, the part before the first space is parsed as
                    ' the date and the rest as the time, and the two are combined.
                    STR1 = CutBeforeChar(STR, " ")
                    d = CDate(FormatAsDate(STR1, Date.Today, True, True) & " " & FormatAsDate(STR, Now(), True, True))
                    Return d
                Else
                    ' Anything else falls back to CDate of the text before the first space.
                    Return CDate(CutBeforeChar(st, " "))
                End If

            End If

        End If

        ' Reached by the AQ, EQ, KW, offset and dotted-date branches, which only assign d.
        Return d

    End Function


    ''' <summary>
    ''' True for Nothing, DBNull, whitespace-only text and any value that CStr cannot convert; 0 is
    ''' not empty, because it converts to "0".
    ''' </summary>
    Public Shared Function IsStringLeer(ByVal value As Object) As Boolean
        Try
            If value Is Nothing Then
                Return True
            End If
            If IsDBNull(value) Then
                Return True
            End If
            If Len(CStr(value).Trim) <= 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Left of the null-safe text, so Nothing or DBNull gives "".
    ''' </summary>
    Public Shared Function NZLeft(ByVal value As Object, ByVal nLen As Integer) As String
        Return Left(NZ(value), nLen)
    End Function

    Public Shared Function NZLeft(ByVal value As Object, ByVal DefaultValue As Object, ByVal nLen As Integer) As String
        Return Left(NZ(value, DefaultValue), nLen)
    End Function


    ''' <summary>
    ''' Nothing, DBNull and values that CStr cannot convert all become ""; everything else goes
    ''' through CStr.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object) As String
        Try
            If value Is Nothing Then
                Return ""
            End If
            If IsDBNull(value) Then
                Return ""
            Else
                Return CStr(value)
            End If
        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Also falls back to DefaultValue for a zero-length value, so NZ("", "x") gives "x".
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As String
        Try
            If value Is Nothing Then
                Return CStr(DefaultValue)
            End If
            If IsDBNull(value) Then
                Return CStr(DefaultValue)
            End If
            If Len(value) <= 0 Then
                Return CStr(DefaultValue)
            Else
                Return CStr(value)
            End If
        Catch ex As Exception
            Return CStr(DefaultValue)
        End Try

    End Function

    ''' <summary>
    ''' Alias for NZ with the same null handling.
    ''' </summary>
    Public Shared Function Convert(ByVal value As Object) As String
        Return NZ(value)
    End Function

    Public Shared Function Convert(ByVal value As Object, ByVal DefaultValue As String) As String
        Return NZ(value, DefaultValue)
    End Function

    ''' <summary>
    ''' Keeps only digits, commas and dots ("EUR 1.234,50" gives "1.234,50"); when nothing is left,
    ''' the result is "0".
    ''' </summary>
    Public Shared Function Num1(ByVal value As String) As String

        Dim strRes As String = ""
        Dim cTeile() As Char = value.ToCharArray()
        Dim c As Char

        For Each c In cTeile
            If IsNumeric(c) Or c = "," Or c = "." Then
                strRes = strRes & c.ToString
            End If
        Next
        Return NZ(strRes, "0")
    End Function

    ''' <summary>
    ''' Replaces each leading LeadingChar and keeps the original width. "0042  " with "0" and " "
    ''' gives "  42  ".
    ''' </summary>
    Public Shared Function ReplaceLeadingChars(ByVal strWert As String, ByVal LeadingChar As String, ByVal ReplaceWith As String) As String

        Dim JustifiedValue As String
        Dim strRes As String
        Dim LTEidx As Integer

        JustifiedValue = strWert
        strRes = RTrim(strWert)
        LTEidx = 1
        Do
            If Mid(strRes, LTEidx, 1) = LeadingChar Then
                ' The Mid$ statement overwrites exactly one character, using the first character
                ' of ReplaceWith.
                Mid$(strRes, LTEidx, 1) = ReplaceWith
            Else
                Exit Do
            End If
            LTEidx = LTEidx + 1
        Loop Until LTEidx > Len(strWert)

        ' RTrim removed the trailing spaces above; they are padded back here so the result has the
        ' input's length.
        strRes = strRes & Space(Len(JustifiedValue) - Len(strRes))
        Return strRes

    End Function


    Public Shared Function ReplaceKomma(ByVal value As String) As String
        Return value.Replace(",", ".")
    End Function

    ''' <summary>
    ''' Puts a space between characters: "ABC" becomes "A B C".
    ''' </summary>
    Public Shared Function SetBuchstabenAbstand(ByVal str As String) As String
        Dim res As String = ""
        Dim i As Integer = 0
        Dim x As Integer = 1
        If IsStringLeer(str) Then Return ""

        Do Until i = str.Length
            If x Mod 2 > 0 Then
                res = res & str.Chars(i)
                i += 1
            Else
                res = res & " "
            End If
            x += 1
        Loop
        ' Odd steps add a character and even steps a space, so a trailing space only occurs when
        ' the input itself ends in one; it is removed here.
        If res.Chars(res.Length - 1) = " " Then res = res.Substring(0, res.Length - 1)
        Return res
    End Function

    ''' <summary>
    ''' Word-wraps text into lines shorter than maxLength. Line breaks and tabs become spaces, and
    ''' breaks are allowed after ".", "&gt;", "," and ";". Runs from a word starting with "&lt;" to
    ''' the next word containing "&gt;" are kept together on one line regardless of length.
    ''' </summary>
    Public Shared Function Wrap(ByVal text As String, ByVal maxLength As Integer) As String()

        text = text.Replace(vbLf, " ")
        text = text.Replace(vbCr, " ")

        ' A space after these characters makes them split points. The doubled spaces this produces
        ' become empty words, which the loop skips.
        text = text.Replace(".", ". ")
        text = text.Replace(">", "> ")
        text = text.Replace(vbTab, " ")
        text = text.Replace(",", ", ")
        text = text.Replace(";", "; ")

        text = text.Replace(vbCrLf, " ")

        Dim words() As String = text.Split(CChar(" "))
        Dim currentLength As Integer = 0
        ' The initial capacity divides by maxLength, so maxLength must be greater than 0.
        Dim returnValue As New ArrayList(CInt(text.Length / maxLength))
        Dim lineBuffer As String = ""
        Dim bWithin As Boolean = False
        Dim bFirstWord As Boolean = True

        For Each word As String In words
            If word.Length > 0 Then
                If word.Substring(0, 1) = "<" Then
                    bWithin = True
                End If

                If bWithin Then
                    If lineBuffer.EndsWith(".") Then
                        lineBuffer &= word
                    Else
                        lineBuffer &= " " & word
                    End If
                    If word.IndexOf(">") > -1 Then
                        bWithin = False
                    End If
                Else
                    ' Counts one extra character for the joining space and requires staying
                    ' strictly below maxLength.
                    If currentLength + word.Length + 1 < maxLength Then
                        If bFirstWord Then
                            lineBuffer &= word
                            bFirstWord = False
                        Else
                            lineBuffer &= " " & word
                        End If

                        currentLength += word.Length + 1
                    Else
                        ' The finished line is emitted and the word starts the next one, even when
                        ' the word alone is longer than maxLength.
                        returnValue.Add(lineBuffer)
                        lineBuffer = word
                        currentLength = word.Length
                    End If
                End If
            End If
            bFirstWord = False
        Next

        If lineBuffer <> "" Then
            returnValue.Add(lineBuffer)
        End If

        Dim returnArray(returnValue.Count - 1) As String
        returnValue.CopyTo(returnArray, 0)

        Return returnArray
    End Function

    ''' <summary>
    ''' Calls to Left and Right inside this class bind to these wrappers, which forward to the VB
    ''' runtime functions.
    ''' </summary>
    Public Shared Function Left(ByVal sText As String, ByVal nLen As Integer) As String
        Return Microsoft.VisualBasic.Left(sText, nLen)
    End Function

    Public Shared Function Right(ByVal sText As String, ByVal nLen As Integer) As String
        Return Microsoft.VisualBasic.Right(sText, nLen)
    End Function

    ''' <summary>
    ''' Normalizes a time to "HH:MM" from its first four digits. "7" gives "07:00", "930" gives
    ''' "09:30" and "1430" gives "14:30". Hours that ParseExact rejects, such as 25, return ErrStr.
    ''' </summary>
    Public Shared Function GetTime(ByVal str As String, Optional ByVal ErrStr As String = "00:00") As String
        Try

            Dim h, m, colonPos As Integer

            ' The colon position is recorded before separators are stripped, because the
            ' three-digit case needs it to tell "12:3" from "9:30".
            colonPos = str.IndexOf(":")
            str = Num1(str)
            str = str.Replace(",", "")
            str = str.Replace(".", "")

            str = Left(str, 4)
            Select Case str.Length
                Case 1
                    h = System.DateTime.ParseExact("0" & str, "HH", System.Globalization.CultureInfo.InvariantCulture).Hour
                    Return "0" & h & ":00"
                Case 2
                    h = System.DateTime.ParseExact(str, "HH", System.Globalization.CultureInfo.InvariantCulture).Hour
                    Return IIf(h < 10, "0" & h, h) & ":00"
                Case 3
                    ' With the colon after two digits, "12:3" reads as 12:30; otherwise the first
                    ' digit is the hour, so "930" gives 09:30.
                    If colonPos = 2 Then
                        h = System.DateTime.ParseExact(Left(str, 2), "HH", System.Globalization.CultureInfo.InvariantCulture).Hour
                        m = System.DateTime.ParseExact(Right(str, 1) & "0", "mm", System.Globalization.CultureInfo.InvariantCulture).Minute
                    Else
                        h = System.DateTime.ParseExact("0" & Left(str, 1), "HH", System.Globalization.CultureInfo.InvariantCulture).Hour
                        m = System.DateTime.ParseExact(Right(str, 2), "mm", System.Globalization.CultureInfo.InvariantCulture).Minute
                    End If
                    Return IIf(h < 10, "0" & h, h) & ":" & IIf(m < 10, "0" & m, m)
                Case 4
                    h = System.DateTime.ParseExact(Left(str, 2), "HH", System.Globalization.CultureInfo.InvariantCulture).Hour
                    m = System.DateTime.ParseExact(Right(str, 2), "mm", System.Globalization.CultureInfo.InvariantCulture).Minute
                    Return IIf(h < 10, "0" & h, h) & ":" & IIf(m < 10, "0" & m, m)
                Case Else
                    Return str
            End Select

        Catch ex As Exception
            Return ErrStr
        End Try

    End Function

    ''' <summary>
    ''' Strips repeated trailing copies of ToClear, so "1.500000" with "0" gives "1.5". ToClear must
    ''' be non-empty.
    ''' </summary>
    Public Shared Function ClearAfter(ByVal strWert As String, ByVal ToClear As String) As String
        Dim str As String = strWert
        Do While Right(str, Len(ToClear)) = ToClear
            str = Left(str, Len(str) - Len(ToClear))
        Loop
        Return str
    End Function

    ''' <summary>
    ''' Strips repeated leading copies, so "000123" with "0" gives "123".
    ''' </summary>
    Public Shared Function RemoveLeadingChar(ByVal str As String, ByVal leadingChar As String) As String
        Try

            Do While Left(str, Len(leadingChar)) = leadingChar
                str = Mid(str, Len(leadingChar) + 1)
            Loop
        Catch ex As Exception

        End Try
        Return str
    End Function

    ''' <summary>
    ''' AES-encrypts the text with the class Key and IV and returns Base64. Blank input returns a
    ''' fixed error text instead of ciphertext.
    ''' </summary>
    Public Shared Function EncryptString(ByVal StrToCrypt As String) As String
        If Not IsStringLeer(StrToCrypt) Then

            Dim tS As String
            tS = System.Convert.ToBase64String(EncryptStringToBytes_Aes(StrToCrypt))

            Return tS
        Else
            Return "Fehler-Kein String"
        End If

    End Function

    ''' <summary>
    ''' Expects Base64 produced by EncryptString. Invalid Base64 raises FormatException, and blank
    ''' input returns the fixed text "Leer".
    ''' </summary>
    Public Shared Function DecryptString(ByVal StringToDeCryp As String) As String
        If Not IsStringLeer(StringToDeCryp) Then

            Dim b() As Byte
            Dim tS As String

            b = System.Convert.FromBase64String(StringToDeCryp)
            tS = DecryptStringFromBytes_Aes(b)

            Return tS
        Else
            Return "Leer"
        End If
    End Function

    ''' <summary>
    ''' Aes.Create uses CBC mode with PKCS7 padding by default, and StreamWriter writes the text as
    ''' UTF-8. The decryption side mirrors both settings.
    ''' </summary>
    Private Shared Function EncryptStringToBytes_Aes(ByVal plainText As String) As Byte()
        ' Check arguments.
        If plainText Is Nothing OrElse plainText.Length <= 0 Then
            Throw New ArgumentNullException("plainText")
        End If
        If Key Is Nothing OrElse Key.Length <= 0 Then
            Throw New ArgumentNullException("Key")
        End If
        If IV Is Nothing OrElse IV.Length <= 0 Then
            Throw New ArgumentNullException("IV")
        End If
        Dim encrypted() As Byte
        ' Create an Aes object
        ' with the specified key and IV.
        Using aesAlg As Aes = Aes.Create()

            aesAlg.Key = Key

            aesAlg.IV = IV

            ' Create an encryptor to perform the stream transform.

            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for encryption.
            Using msEncrypt As New IO.MemoryStream()

                Using csEncrypt As New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)

                    Using swEncrypt As New StreamWriter(csEncrypt)

                        'Write all data to the stream.

                        swEncrypt.Write(plainText)

                    End Using

                    ' Read only after the writer is disposed: disposing it closes the
                    ' CryptoStream, which writes the final padded block. Reading earlier would
                    ' miss that block.
                    encrypted = msEncrypt.ToArray()

                End Using

            End Using

        End Using

        ' Return the encrypted bytes from the memory stream.
        Return encrypted
    End Function

    ''' <summary>
    ''' Decrypts with the same Key and IV. A wrong key or damaged data makes the CryptoStream throw
    ''' during reading, usually a padding error.
    ''' </summary>
    Private Shared Function DecryptStringFromBytes_Aes(ByVal cipherText() As Byte) As String

        ' Check arguments.
        If cipherText Is Nothing OrElse cipherText.Length <= 0 Then
            Throw New ArgumentNullException("cipherText")
        End If
        If Key Is Nothing OrElse Key.Length <= 0 Then
            Throw New ArgumentNullException("Key")
        End If
        If IV Is Nothing OrElse IV.Length <= 0 Then
            Throw New ArgumentNullException("IV")
        End If

        ' Declare the string used to hold
        ' the decrypted text.
        Dim plaintext As String = Nothing

        ' Create an Aes object
        ' with the specified key and IV.
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = Key
            aesAlg.IV = IV

            ' Create a decryptor to perform the stream transform.
            Dim decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

            ' Create the streams used for decryption.
            Using msDecrypt As New IO.MemoryStream(cipherText)
                Using csDecrypt As New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)

                    ' StreamReader decodes as UTF-8, which matches the StreamWriter used for
                    ' encryption.
                    Using srDecrypt As New StreamReader(csDecrypt)

                        ' Read the decrypted bytes from the decrypting stream
                        ' and place them in a string.
                        plaintext = srDecrypt.ReadToEnd()

                    End Using
                End Using
            End Using

        End Using

        Return plaintext
    End Function

#Region "FileEncoding"

    ''' <summary>
    ''' Ermittelt die Anzahl von Dos-Umlauten (Nr. 142,153,154,ä=132,ö=148,ü=129,ß=225,°=248.³=252,²=253!)
    ''' 
    ''' und Windows-Umlaute   (Ä,Ö,Ü,ä,ö,ü,ß, °,³,²)
    ''' 
    ''' In einer Datei
    ''' </summary>
    ''' <param name="Filename"></param>
    ''' <param name="AnzahlDOSUmlaute"></param>
    ''' <param name="AnzahlWinUmlaute"></param>
    ''' <param name="AnzahlUTF8Umlaute"></param>
    ''' <param name="IsUnicode"></param>
    ''' <param name="blnUTF8BOM"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CountWinDosUmlaute(ByVal Filename As String, ByRef AnzahlDOSUmlaute As Integer, ByRef AnzahlWinUmlaute As Integer, ByRef AnzahlUTF8Umlaute As Integer, ByRef IsUnicode As Boolean, ByRef blnUTF8BOM As Boolean) As Boolean
        ' Scans the file in 20000-byte chunks and counts bytes from each set, returning the counts
        ' through ByRef arguments. Any exception returns False and leaves the count arguments
        ' unset.
        Try
            Dim core() As Byte
            Dim AktByte As Byte
            Dim reader As BinaryReader
            Dim fs As FileStream
            Dim i As Integer

            Dim AnzDos, AnzWin, AnzUTF8 As Integer
            Dim PositionLen As Integer
            Dim nextByte As Integer
            Dim Start1STE As Boolean

            fs = New IO.FileStream(Filename, IO.FileMode.Open)
            reader = New IO.BinaryReader(fs)
            AnzDos = 0
            AnzWin = 0
            AnzUTF8 = 0

            nextByte = -1

            Start1STE = True
            Do
                core = reader.ReadBytes(20000)
                nextByte = -1
                ' Only the first chunk longer than five bytes sets IsUnicode (from bytes 1 and 3)
                ' and blnUTF8BOM (the UTF-8 byte-order mark 239 187 191).
                If Start1STE AndAlso core.Length > 5 Then
                    IsUnicode = core(1) = 255 AndAlso core(3) = 254
                    blnUTF8BOM = core(0) = 239 AndAlso core(1) = 187 AndAlso core(2) = 191
                    Start1STE = False
                End If
                For Each AktByte In core
                    nextByte += 1
                    '195 Ä195 164 196 è132  ä                    
                    '195 Ü195 188 220 è108  ü                    
                    '195 ü195 188 252 è108  ü                        
                    '195 Ö195 150 214 è150  ö                    
                    '195 ö195 182 246 è182  ö                    
                    '195 ß195 159 223 è159  ß                    
                    '195 ø194 176 176 è176  °              
                    If nextByte < core.Length - 1 Then
                        ' A listed two-byte UTF-8 pair counts once and skips the set checks for
                        ' its lead byte only. The second byte is checked on its own in the next
                        ' pass, and pairs split across chunk boundaries are not recognized.
                        If (AktByte = 195 AndAlso (core(nextByte + 1) = 132 OrElse core(nextByte + 1) = 150 OrElse core(nextByte + 1) = 156 OrElse _
                                                   core(nextByte + 1) = 164 OrElse core(nextByte + 1) = 182 OrElse core(nextByte + 1) = 188 OrElse core(nextByte + 1) = 159)) OrElse _
                            (AktByte = 194 AndAlso ((core(nextByte + 1) = 178 OrElse core(nextByte + 1) = 179) OrElse core(nextByte + 1) = 176)) Then
                            AnzUTF8 += 1
                            Continue For
                        End If

                    End If
                    ' The two sets overlap in the value 252, so such a byte raises both counters.
                    If {196, 214, 220, 228, 246, 252, 223, 176, 178, 179}.Contains(AktByte) Then
                        AnzWin += 1
                    End If
                    If {142, 153, 154, 132, 148, 129, 225, 248, 253, 252}.Contains(AktByte) Then
                        AnzDos += 1
                    End If
                Next
            Loop While fs.Position < fs.Length

            reader.Close()
            fs.Close()

            AnzahlDOSUmlaute = AnzDos
            AnzahlWinUmlaute = AnzWin
            AnzahlUTF8Umlaute = AnzUTF8

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Chooses an encoding from the counts. UTF-8 must outnumber both other counts. Otherwise the
    ''' larger of the DOS and Windows counts picks code page 850, or code page 1250 (Unicode when
    ''' IsUnicode is set).
    ''' </summary>
    Public Shared Function GetFileEncoding(ByVal Filename As String, ByRef UTF8BOMVorhanden As Boolean, Optional ReturnDefault As Encoding = Nothing) As Encoding
        Dim DosAnz, WinAnz, UTF8Umlaute, myUTF8BOMVorhanden As Integer
        Dim IsUnicode As Boolean
        Dim LCProposal As Encoding
        If CountWinDosUmlaute(Filename, DosAnz, WinAnz, UTF8Umlaute, IsUnicode, UTF8BOMVorhanden) Then
            If UTF8Umlaute > 0 AndAlso UTF8Umlaute > WinAnz AndAlso UTF8Umlaute > DosAnz Then
                Return Encoding.UTF8
            ElseIf DosAnz > WinAnz Then
                Return Encoding.GetEncoding(850)
            ElseIf WinAnz > DosAnz Then
                If IsUnicode Then
                    Return Encoding.Unicode
                Else
                    Return Encoding.GetEncoding(1250)
                End If
            End If
        End If

        ' Ties (including a file with no counted bytes) and read failures return ReturnDefault,
        ' which is Nothing unless given.
        Return ReturnDefault
    End Function

#End Region

End Class
