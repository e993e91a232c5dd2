' Shared string helpers for extracting values from marker-delimited text, decoding a fixed set of
' HTML entities, transliterating accented letters, normalizing date strings, validating and
' converting ISBN, EAN and ISSN numbers by check-digit arithmetic, and downloading a picture to a
' file. The module holds no state, and most functions stand alone, with a few chains.
' getBase64String runs ParseOnix twice. The entity decoders end in nz. ISBN_Ok hands 13-digit
' numbers to EAN_Ok, and the conversion functions take replacement check digits from ISBN_Ok and
' EAN_Ok. CutBeforeChar's right-hand mode uses ReverseString. ParseOnix_Cut, CutBeforeChar and
' EAN_to_ISBN rewrite the caller's string through ByRef, so the variable passed in is consumed or
' replaced.
Imports Quatero.Basis

Public Module modString

    ''' <summary>
    ''' Counts the non-overlapping matches of regexStr in str. A new Regex is built on every call,
    ''' and an invalid pattern throws to the caller.
    ''' </summary>
    Function CountStrings(ByVal str As String, ByVal regexStr As String) As Integer

        Dim objRegex As New System.Text.RegularExpressions.Regex(regexStr)
        Return objRegex.Matches(str).Count

    End Function


    ''' <summary>
    ''' Returns the text between the first occurrence of FindStr and the next EndString after it,
    ''' using 1-based InStr and Mid positions. A missing marker, an empty result or any exception
    ''' all give DefaultValue, so an element that is present but empty cannot be told apart from a
    ''' missing one. Example: OnixStr "&lt;b&gt;abc&lt;/b&gt;" with FindStr "&lt;b&gt;" gives Start
    ''' 4, x 7, Length 3 and "abc".
    ''' </summary>
    Function ParseOnix(ByVal OnixStr As String, ByVal FindStr As String, Optional ByVal EndString As String = "<", Optional ByVal DefaultValue As String = "") As String

        ParseOnix = ""

        Try

            Dim Start As Integer
            Dim x As Integer
            Dim Length As Integer

            Dim ret As String = ""
            Start = InStr(OnixStr, FindStr)
            If Start > 0 Then
                ' Start now points at the first character after the marker, so the search for
                ' EndString cannot match inside FindStr itself.
                Start = Start + Len(FindStr)
                x = InStr(Start, OnixStr, EndString)
                If x > 0 Then
                    Length = x - Start
                    ret = Mid(OnixStr, Start, Length)
                End If
            End If
            ParseOnix = ret

            If ParseOnix = "" Then ParseOnix = DefaultValue

        Catch ex As Exception

            ParseOnix = DefaultValue

        End Try

    End Function

    ''' <summary>
    ''' Works like ParseOnix, but OnixStr is ByRef and the matched region is cut out of it. Unlike
    ''' ParseOnix, the result is trimmed. DefaultValue is used only when FindStr is absent, so an
    ''' empty value gives "". An exception returns "" instead of DefaultValue.
    ''' </summary>
    Function ParseOnix_Cut(ByRef OnixStr As String, ByVal FindStr As String, Optional ByVal EndString As String = "<", Optional ByVal DefaultValue As String = "0") As String

        ParseOnix_Cut = ""

        Try

            Dim Start As Integer
            Dim x As Integer
            Dim Length As Integer

            Dim ret As String = ""

            Start = InStr(OnixStr, FindStr)
            If Start > 0 Then
                Start = Start + Len(FindStr)
                x = InStr(Start, OnixStr, EndString)
                If x > 0 Then
                    Length = x - Start

                    ' Substring is 0-based, hence Start - 1 to take the same character that Mid
                    ' would take at Start.
                    ret = OnixStr.Substring(Start - 1, Length)

                End If

                Dim stelle As Integer

                ' stelle is the 1-based position of FindStr, but Remove takes a 0-based index, so
                ' the removal begins at FindStr's second character and its first character stays
                ' in OnixStr.
                stelle = Start - Len(FindStr)

                Dim laenge As Integer

                ' laenge covers the rest of FindStr, the value and all of EndString. Example:
                ' "<a>abc<b>" with FindStr "<a>" and EndString "<" gives stelle 1, Length 3 and
                ' laenge 6, so Remove(1, 6) drops "a>abc<" and leaves "<b>". If EndString is not
                ' found, Length stays 0 and only FindStr's tail plus Len(EndString) further
                ' characters are removed.
                laenge = Length + Len(EndString) + Len(FindStr) - 1


                OnixStr = OnixStr.Remove(stelle, laenge)

            Else
                ' Only an absent FindStr leads here. The default is trimmed on return like a found
                ' value.
                ret = DefaultValue
            End If

            Return Trim(ret)

        Catch ex As Exception
            ' Any failure returns "", for example a removal range that runs past the end when
            ' EndString is missing. OnixStr keeps the value it had before the failing Remove.
            ParseOnix_Cut = ""
        End Try

    End Function

    ''' <summary>
    ''' Clears an EAN value of "0" to an empty string. A Nothing article is skipped, and any
    ''' exception from reading or setting the value is ignored.
    ''' </summary>
    Sub checkEAN(ByRef artikel As clsBaseLiBraSArtikel)

        If Not artikel Is Nothing Then


            Try
                If artikel.EAN.Value = "0" Then artikel.EAN.Value = ""
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Extracts in two stages. The first takes the text after "CBILD" up to "&lt;/annotation&gt;",
    ''' and the second takes the annodata content within that text. A miss at either stage yields
    ''' "".
    ''' </summary>
    Function getBase64String(ByVal annotation As String) As String

        Dim retwert As String = ""

        Dim cbild As String = annotation

        ' Narrowing the search to the text after CBILD first keeps the second search from picking
        ' up an annodata element that appears earlier in the input.
        cbild = ParseOnix(cbild, "CBILD", "</annotation>", "")

        retwert = ParseOnix(cbild, "<annodata>", "</annodata>", "")

        Return retwert

    End Function


    ''' <summary>
    ''' Downloads URI to destFile and adds a Bearer Authorization header when VLBSession is not
    ''' blank. A zero-byte download is deleted afterwards. Every exception is swallowed and nothing
    ''' is returned, so the caller has to inspect destFile itself.
    ''' </summary>
    Sub DownloadPicture(ByVal URI As System.Uri, ByVal destFile As String, Optional ByVal VLBSession As String = "")

        Dim myWebClient As New System.Net.WebClient

        Try

            If Trim(VLBSession) <> "" Then
                myWebClient.Headers.Add(System.Net.HttpRequestHeader.Authorization, "Bearer " & VLBSession)
            End If

            myWebClient.DownloadFile(URI, destFile)

            ' -> hier auslesen der Datei 
            Dim bytes() As Byte = System.IO.File.ReadAllBytes(destFile)

            ' check if picture-data was downloaded?
            If bytes.Length = 0 Then System.IO.File.Delete(destFile)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Removes a few break and paragraph tags, then decodes a fixed list of numeric and named
    ''' entities. The replacements run in order, so "&amp;amp;lt;" first becomes "&amp;lt;" and then
    ''' "&lt;".
    ''' </summary>
    Function UmlauteErsetzen(ByVal str As String) As String

        str = Replace(str, "<BR>", "")
        ' Replace defaults to a binary, case-sensitive comparison, so each spelling of the break
        ' tag needs its own call.
        str = Replace(str, "<br>", "")
        str = Replace(str, "<br />", "")
        str = Replace(str, "<p>", "")

        ' Carriage-return entities become a space and line-feed entities vanish, so an encoded CR
        ' LF pair leaves a single space between the lines.
        str = Replace(str, "&#13;", " ")
        str = Replace(str, "&#10;", "")
        str = Replace(str, "&#228;", "ä")
        str = Replace(str, "&#196;", "Ä")
        str = Replace(str, "&#246;", "ö")
        str = Replace(str, "&#214;", "Ö")
        str = Replace(str, "&#252;", "ü")
        str = Replace(str, "&#220;", "Ü")
        str = Replace(str, "&#223;", "ß")

        str = Replace(str, "&amp;", "&")
        str = Replace(str, "&apos;", "'")

        str = Replace(str, "&lt;", "<")
        str = Replace(str, "&gt;", ">")

        ' &quot; is removed, not turned into a quotation mark.
        str = Replace(str, "&quot;", "")

        ' Entities 160 to 191 are removed outright instead of being decoded.
        For c = 160 To 191
            str = Replace(str, "&#" & c.ToString & ";", "")
        Next

        ' Codes 192 to 255 are decoded except 215 and 247, which are not listed and stay encoded.
        ' The repeats of codes already handled above find nothing left to replace.
        str = Replace(str, "&#192;", "À")
        str = Replace(str, "&#193;", "Á")
        str = Replace(str, "&#194;", "Â")
        str = Replace(str, "&#195;", "Ã")
        str = Replace(str, "&#196;", "Ä")
        str = Replace(str, "&#197;", "Å")
        str = Replace(str, "&#198;", "Æ")
        str = Replace(str, "&#199;", "Ç")
        str = Replace(str, "&#200;", "È")
        str = Replace(str, "&#201;", "É")
        str = Replace(str, "&#202;", "Ê")
        str = Replace(str, "&#203;", "Ë")
        str = Replace(str, "&#204;", "Ì")
        str = Replace(str, "&#205;", "Í")
        str = Replace(str, "&#206;", "Î")
        str = Replace(str, "&#207;", "Ï")
        str = Replace(str, "&#208;", "Ð")
        str = Replace(str, "&#209;", "Ñ")
        str = Replace(str, "&#210;", "Ò")
        str = Replace(str, "&#211;", "Ó")
        str = Replace(str, "&#212;", "Ô")
        str = Replace(str, "&#213;", "Õ")
        str = Replace(str, "&#214;", "Ö")
        str = Replace(str, "&#216;", "Ø")
        str = Replace(str, "&#217;", "Ù")
        str = Replace(str, "&#218;", "Ú")
        str = Replace(str, "&#219;", "Û")
        str = Replace(str, "&#220;", "Ü")
        str = Replace(str, "&#221;", "Ý")
        str = Replace(str, "&#222;", "Þ")
        str = Replace(str, "&#223;", "ß")
        str = Replace(str, "&#224;", "à")
        str = Replace(str, "&#225;", "á")
        str = Replace(str, "&#226;", "â")
        str = Replace(str, "&#227;", "ã")
        str = Replace(str, "&#228;", "ä")
        str = Replace(str, "&#229;", "å")
        str = Replace(str, "&#230;", "æ")
        str = Replace(str, "&#231;", "ç")
        str = Replace(str, "&#232;", "è")
        str = Replace(str, "&#233;", "é")
        str = Replace(str, "&#234;", "ê")
        str = Replace(str, "&#235;", "ë")
        str = Replace(str, "&#236;", "ì")
        str = Replace(str, "&#237;", "í")
        str = Replace(str, "&#238;", "î")
        str = Replace(str, "&#239;", "ï")
        str = Replace(str, "&#240;", "ð")
        str = Replace(str, "&#241;", "ñ")
        str = Replace(str, "&#242;", "ò")
        str = Replace(str, "&#243;", "ó")
        str = Replace(str, "&#244;", "ô")
        str = Replace(str, "&#245;", "õ")
        str = Replace(str, "&#246;", "ö")
        str = Replace(str, "&#248;", "ø")
        str = Replace(str, "&#249;", "ù")
        str = Replace(str, "&#250;", "ú")
        str = Replace(str, "&#251;", "û")
        str = Replace(str, "&#252;", "ü")
        str = Replace(str, "&#253;", "ý")
        str = Replace(str, "&#254;", "þ")
        str = Replace(str, "&#255;", "ÿ")

        ' nz turns a Nothing result into "", so the caller always receives a string.
        Return nz(str)

    End Function

    ''' <summary>
    ''' Removes every tag with the lazy pattern "&lt;.*?&gt;", which stops at the first "&gt;", so
    ''' "a&lt;b&gt;c&lt;/b&gt;" becomes "ac". Because "." does not match a newline by default, a tag
    ''' broken across lines stays in place. A stray "&lt;" followed later by "&gt;" removes all the
    ''' text between them.
    ''' </summary>
    Function ReplaceHTMLTAGS(ByVal str As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(str, "<.*?>", "")
    End Function

    ''' <summary>
    ''' Performs the same decoding as UmlauteErsetzen, except that lowercase "&lt;br&gt;" is not
    ''' removed here and stays in the text.
    ''' </summary>
    Function UmlauteErsetzenErweitert(ByVal str As String) As String

        str = Replace(str, "<BR>", "")

        str = Replace(str, "<br />", "")
        str = Replace(str, "<p>", "")

        str = Replace(str, "&#13;", " ")
        str = Replace(str, "&#10;", "")
        str = Replace(str, "&#228;", "ä")
        str = Replace(str, "&#196;", "Ä")
        str = Replace(str, "&#246;", "ö")
        str = Replace(str, "&#214;", "Ö")
        str = Replace(str, "&#252;", "ü")
        str = Replace(str, "&#220;", "Ü")
        str = Replace(str, "&#223;", "ß")

        str = Replace(str, "&amp;", "&")
        str = Replace(str, "&apos;", "'")

        str = Replace(str, "&lt;", "<")
        str = Replace(str, "&gt;", ">")

        str = Replace(str, "&quot;", "")

        For c = 160 To 191
            str = Replace(str, "&#" & c.ToString & ";", "")
        Next

        str = Replace(str, "&#192;", "À")
        str = Replace(str, "&#193;", "Á")
        str = Replace(str, "&#194;", "Â")
        str = Replace(str, "&#195;", "Ã")
        str = Replace(str, "&#196;", "Ä")
        str = Replace(str, "&#197;", "Å")
        str = Replace(str, "&#198;", "Æ")
        str = Replace(str, "&#199;", "Ç")
        str = Replace(str, "&#200;", "È")
        str = Replace(str, "&#201;", "É")
        str = Replace(str, "&#202;", "Ê")
        str = Replace(str, "&#203;", "Ë")
        str = Replace(str, "&#204;", "Ì")
        str = Replace(str, "&#205;", "Í")
        str = Replace(str, "&#206;", "Î")
        str = Replace(str, "&#207;", "Ï")
        str = Replace(str, "&#208;", "Ð")
        str = Replace(str, "&#209;", "Ñ")
        str = Replace(str, "&#210;", "Ò")
        str = Replace(str, "&#211;", "Ó")
        str = Replace(str, "&#212;", "Ô")
        str = Replace(str, "&#213;", "Õ")
        str = Replace(str, "&#214;", "Ö")
        str = Replace(str, "&#216;", "Ø")
        str = Replace(str, "&#217;", "Ù")
        str = Replace(str, "&#218;", "Ú")
        str = Replace(str, "&#219;", "Û")
        str = Replace(str, "&#220;", "Ü")
        str = Replace(str, "&#221;", "Ý")
        str = Replace(str, "&#222;", "Þ")
        str = Replace(str, "&#223;", "ß")
        str = Replace(str, "&#224;", "à")
        str = Replace(str, "&#225;", "á")
        str = Replace(str, "&#226;", "â")
        str = Replace(str, "&#227;", "ã")
        str = Replace(str, "&#228;", "ä")
        str = Replace(str, "&#229;", "å")
        str = Replace(str, "&#230;", "æ")
        str = Replace(str, "&#231;", "ç")
        str = Replace(str, "&#232;", "è")
        str = Replace(str, "&#233;", "é")
        str = Replace(str, "&#234;", "ê")
        str = Replace(str, "&#235;", "ë")
        str = Replace(str, "&#236;", "ì")
        str = Replace(str, "&#237;", "í")
        str = Replace(str, "&#238;", "î")
        str = Replace(str, "&#239;", "ï")
        str = Replace(str, "&#240;", "ð")
        str = Replace(str, "&#241;", "ñ")
        str = Replace(str, "&#242;", "ò")
        str = Replace(str, "&#243;", "ó")
        str = Replace(str, "&#244;", "ô")
        str = Replace(str, "&#245;", "õ")
        str = Replace(str, "&#246;", "ö")
        str = Replace(str, "&#248;", "ø")
        str = Replace(str, "&#249;", "ù")
        str = Replace(str, "&#250;", "ú")
        str = Replace(str, "&#251;", "û")
        str = Replace(str, "&#252;", "ü")
        str = Replace(str, "&#253;", "ý")
        str = Replace(str, "&#254;", "þ")
        str = Replace(str, "&#255;", "ÿ")

        Return nz(str)

    End Function

    ''' <summary>
    ''' Percent-encodes only the seven German letters, using their single-byte Latin-1 codes, so
    ''' "Müller" becomes "M%FCller". All other characters, including spaces and other non-ASCII
    ''' letters, are left as they are.
    ''' </summary>
    Function UmlauteErsetzenURL(ByVal str As String) As String

        str = Replace(str, "ä", "%E4")
        str = Replace(str, "Ä", "%C4")
        str = Replace(str, "ö", "%F6")
        str = Replace(str, "Ö", "%D6")
        str = Replace(str, "ü", "%FC")
        str = Replace(str, "Ü", "%DC")
        str = Replace(str, "ß", "%DF")

        Return str

    End Function


    ''' <summary>
    ''' Transliterates German umlauts and ß to two-letter ASCII forms, so "Größe" becomes "Groesse".
    ''' A Nothing value is returned as "".
    ''' </summary>
    Function UmlauteErsetzenXML(ByVal str As String) As String

        Try

            str = Replace(str, "ä", "ae")
            str = Replace(str, "Ä", "Ae")

            str = Replace(str, "ö", "oe")
            str = Replace(str, "Ö", "Oe")

            str = Replace(str, "ü", "ue")
            str = Replace(str, "Ü", "Ue")

            str = Replace(str, "ß", "ss")

        Catch ex As Exception

        End Try

        If Nothing Is str Then str = ""

        Return str

    End Function

    'RemoveHTML function with REGEX
    Function RemoveHTML(ByVal Text As String) As String
        ' Uses the same pattern and behaves the same as ReplaceHTMLTAGS.
        Return System.Text.RegularExpressions.Regex.Replace(Text, "<.*?>", "")
    End Function

    ''' <summary>
    ''' Selects what UmbreitMakeDate returns: only the year, or the whole date.
    ''' </summary>
    Public Enum DatumArt
        Year
        Datum
    End Enum

    ''' <summary>
    ''' Nothing, DBNull and "" give DefaultString. Any other string, even one of spaces, is returned as
    ''' is.
    ''' </summary>
    Function nz(ByVal str As Object, Optional ByVal DefaultString As String = "") As String

        ' Equals is called on the object itself, so a non-string value such as 0 never counts as
        ' empty and is returned converted to String.
        If str Is Nothing OrElse IsDBNull(str) OrElse str.Equals(String.Empty) Then
            Return DefaultString
        Else
            Return str
        End If

    End Function

    ''' <summary>
    ''' Normalizes a date string. "" or "0" give "", and so does Nothing, which VB compares equal to
    ''' "". Dotted input changes only in Year mode, where a four-character part is picked. Undotted
    ''' input is read as yyyyMMdd.
    ''' </summary>
    Function UmbreitMakeDate(ByVal str As String, Optional art As DatumArt = DatumArt.Datum) As String

        Dim ret As String = ""
        Dim y As String

        If str = "" Or str = "0" Then

            ret = ""

        Else

            ' For example, "12.03.2021" in Year mode splits into three parts. arr(1) "03" is not
            ' four characters long, so arr(2) "2021" is returned. "2021.03" takes the two-part
            ' branch and returns arr(0) "2021".
            If str.Contains(".") Then

                Dim arr() As String = str.Split(".")
                Select Case art

                    Case DatumArt.Year

                        If arr.Length = 2 Then
                            If arr(1).Length = 4 Then
                                ret = arr(1)
                            ElseIf arr(0).Length = 4 Then
                                ret = arr(0)
                            Else
                                ret = str
                            End If
                        ElseIf arr.Length = 3 Then
                            If arr(1).Length = 4 Then
                                ret = arr(1)
                            ElseIf arr(2).Length = 4 Then
                                ret = arr(2)
                            ElseIf arr(0).Length = 4 Then
                                ret = arr(0)
                            Else
                                ret = str
                            End If
                        Else
                            ret = str
                        End If

                    Case DatumArt.Datum

                        ret = str

                    Case Else

                        ret = str

                End Select

            Else

                Select Case art

                    Case DatumArt.Year

                        Try

                            ' Mid returns fewer characters on short input instead of failing, so
                            ' "202" gives "202".
                            y = Mid(str, 1, 4)

                            ret = y

                        Catch ex As Exception

                            ret = str

                        End Try

                    Case DatumArt.Datum

                        Try

                            ' "20210312" becomes "2021-03-12". Mid(str, 7) takes the whole rest,
                            ' so extra trailing characters stay attached to the day. A
                            ' four-character year alone becomes "2021--".
                            y = Mid(str, 1, 4) & "-" & Mid(str, 5, 2) & "-" & Mid(str, 7)
                            ret = y

                        Catch ex As Exception

                            ret = str

                        End Try

                    Case Else

                        ret = str

                End Select


            End If

        End If

        Return ret

    End Function

    ''' <summary>
    ''' Builds the reversed string by prepending each character in turn, so "abc" gives "cba".
    ''' </summary>
    Function ReverseString(ByVal st As String) As String

        Dim i As Long
        'rückgabestring
        Dim R As String = ""
        'länge
        Dim L As Long

        'länge ermitteln
        L = Len(st)
        'Buchstabe für Buchstabe umsortieren
        For i = 1 To L
            R = Mid(st, i, 1) & R
        Next i
        'ergebnis rückgabe
        ReverseString = R

    End Function

    ''' <summary>
    ''' Splits S at ch. It returns the part before the first ch and leaves the part after it in S.
    ''' If ch is absent, the whole of S is returned and S becomes "", so repeated calls until S is
    ''' empty read off each field. With StartFrom "r" the last ch is used: S "a-b-c" with ch "-"
    ''' returns "c" and leaves S as "a-b".
    ''' </summary>
    Function CutBeforeChar(ByRef S As String, ByVal ch As String, Optional StartFrom As String = "l") As String
        Dim idx As Long

        If StartFrom = "r" Then
            Dim s1 As String, c2 As String, r As String

            ' Reversing both strings turns the last occurrence into the first, so the left-hand
            ' case can be reused. Reversing its two results restores the original order.
            s1 = ReverseString(S)
            c2 = ReverseString(ch)
            r = CutBeforeChar(s1, c2, "l")
            S = ReverseString(s1)
            CutBeforeChar = ReverseString(r)
        Else
            idx = InStr(S, ch)
            If idx = 0 Then
                CutBeforeChar = S
                S = ""
            Else
                CutBeforeChar = Mid(S, 1, idx - 1)
                S = Mid(S, idx + Len(ch), Len(S))
            End If
        End If
    End Function

    ''' <summary>
    ''' Rewrites a 13-digit EAN in NR into a 10-character ISBN in place. It takes the nine digits
    ''' after the three-digit prefix and appends a placeholder "0", which ISBN_Ok's expected digit
    ''' replaces when wrong. For "9783161484100" the result is "3161484100", whose weighted sum 131
    ''' mod 11 is 10, so NR ends as "316148410X". Any other length leaves NR unchanged.
    ''' </summary>
    Sub EAN_to_ISBN(ByRef NR As String)

        Dim sollPrüfziffer As String = ""
        Dim EAN As String = ""

        EAN = NR

        EAN = Replace(EAN, "-", "")

        If Len(EAN) = 13 Then

            ' The slices read NR as passed, while the length test above uses the copy without
            ' hyphens.
            NR = Mid(NR, 4, 1) & Mid(NR, 5, 8) & "0"

            If Not ISBN_Ok(NR, sollPrüfziffer) Then
                NR = Mid(NR, 1, 9) & sollPrüfziffer
            End If

        ElseIf Len(EAN) = 10 Then


        End If

    End Sub

    ''' <summary>
    ''' For a valid EAN starting with 419, returns its first eight characters. Any other input comes
    ''' back unchanged.
    ''' </summary>
    Function EAN_to_ISSN(ByVal Nr As String, Optional VK As Double = 0) As Object

        If EAN_Ok(Nr) Then

            If Left(Nr, 3) = "419" Then
                EAN_to_ISSN = Left(Nr, 8)
                VK = Val(Mid(Nr, 9, 2) & "." & Mid(Nr, 11, 2))
            Else
                EAN_to_ISSN = Nr
            End If
        Else
            EAN_to_ISSN = Nr
        End If

    End Function

    ''' <summary>
    ''' Reads a price from a valid EAN with prefix 419. Digits 9–10 become the units and digits
    ''' 11–12 the fraction, so "0250" there gives 2.5. Val always uses "." as the decimal separator,
    ''' so the result does not depend on culture. Any other input gives 0.
    ''' </summary>
    Function getISSN_VK(ByVal Nr As String) As Double

        Dim ret As Double = 0

        Nr = Nr.Replace("-", "")


        If EAN_Ok(Nr) Then

            If Left(Nr, 3) = "419" Then

                ret = Val(Mid(Nr, 9, 2) & "." & Mid(Nr, 11, 2))

            End If

        End If

        Return ret

    End Function

    ''' <summary>
    ''' When WhichKey classes NR as an ISBN, prefixes "978" to it with the hyphens removed. The
    ''' carried-over last character is replaced by EAN_Ok's expected check digit whenever it does
    ''' not pass. Other input is returned unchanged.
    ''' </summary>
    Function ISBN_to_EAN(ByVal NR As String) As String

        Dim sollPrüfziffer As String = ""

        If WhichKey(NR, False) = WhichKeyType.ISBN Then
            ISBN_to_EAN = "978" & Replace(NR, "-", "")
            If Not EAN_Ok(ISBN_to_EAN, sollPrüfziffer) Then
                ISBN_to_EAN = Left(ISBN_to_EAN, 12) & sollPrüfziffer
            End If
        Else
            ISBN_to_EAN = NR
        End If

    End Function


    ''' <summary>
    ''' Checks an ISBN-10 directly, or an ISBN-13 by handing it to EAN_Ok, with hyphens ignored. A
    ''' blank number counts as valid. For ten characters, the first nine digits are weighted 1 to 9,
    ''' and the sum mod 11 must equal the tenth character, where "X" stands for 10. On a mismatch
    ''' the expected digit goes to sollPrüfziffer and False is returned. Any other length returns
    ''' False and leaves sollPrüfziffer untouched.
    ''' </summary>
    Function ISBN_Ok(ByRef NR As String, ByRef sollPrüfziffer As String) As Boolean

        Dim Pos As Integer
        Dim Summe As Long
        Dim isbnNR As String

        ISBN_Ok = False

        If Trim(NR) = "" Then

            ISBN_Ok = True

        Else

            isbnNR = NR

            isbnNR = Replace(isbnNR, "-", "")

            If Len(isbnNR) = 10 Then

                Dim pz As Integer

                If IsNumeric(Mid(isbnNR, 1, 9)) Then

                    Summe = 0
                    For Pos = 1 To 9
                        Summe = Summe + Pos * Val(Mid(isbnNR, Pos, 1))
                    Next

                    If Mid(isbnNR, 10, 1) = "X" Then
                        pz = 10
                    Else
                        pz = Val(Mid(isbnNR, 10, 1))
                    End If

                    If Summe Mod 11 <> pz Then

                        If Summe Mod 11 = 10 Then
                            sollPrüfziffer = "X"
                        Else
                            ' Chr(48 + n) turns a value from 0 to 9 into its digit character.
                            sollPrüfziffer = Chr(48 + Summe Mod 11)
                        End If

                    Else

                        ISBN_Ok = True

                    End If

                Else

                    ISBN_Ok = False

                End If

            ElseIf Len(isbnNR) = 13 Then

                Return EAN_Ok(isbnNR, sollPrüfziffer)

            Else

                'FEHLER

            End If

        End If

    End Function

    ''' <summary>
    ''' Overload for callers that only need the yes or no answer; the expected check digit is
    ''' discarded.
    ''' </summary>
    Function EAN_Ok(ByVal NR As String)
        Dim sollPrüfziffer As String = ""
        Return EAN_Ok(NR, sollPrüfziffer)
    End Function

    ''' <summary>
    ''' Validation is done by clsEAN's ISSN_Ok. It receives Nr still containing hyphens, while the
    ''' instance is built from the copy without hyphens.
    ''' </summary>
    Function ISSN_OK(ByVal Nr As String, ByRef Prüfziffer As String) As Boolean
        Dim EANI As New clsEAN(Nr.Replace("-", ""))
        Return EANI.ISSN_Ok(Nr, Prüfziffer)
    End Function


    ''' <summary>
    ''' Validates an EAN-13 check digit after removing hyphens and trimming. Digits are weighted
    ''' alternately 1 and 3 from the left, and the check digit is 10 minus the sum mod 10, with 10
    ''' counting as 0. For "9783161484100" the odd positions sum to 28 and the even ones to 24, so
    ''' 24*3+28 = 100, Check is 0, and it matches the last digit. Only 13-character numbers can
    ''' pass, and on any failure after the digit loop the expected digit goes to SollCheck.
    ''' </summary>
    Function EAN_Ok(ByVal NR As String, ByRef SollCheck As String) As Boolean

        Dim Check As Integer
        Dim Pos As Byte
        Dim Summe1 As Integer
        Dim Summe2 As Integer
        Dim c As String

        EAN_Ok = False

        NR = Trim(Replace(NR, "-", ""))

        If Trim(NR) <> "" Then

            ' For eight characters the odd positions carry weight 3, the reverse of the 13-digit
            ' case, because EAN-8 counts its weights from the check-digit end. Eight-character
            ' codes still always return False below.
            If Len(NR) = 8 Then
                For Pos = 1 To 7
                    c = Mid(NR, Pos, 1)
                    If c >= "0" And c <= "9" Then
                        If Pos Mod 2 = 0 Then
                            Summe2 = CInt(Summe2 + Val(c))
                        Else
                            Summe1 = CInt(Summe1 + Val(c))
                        End If
                    Else
                        ' A non-digit among the data positions ends the function with False and
                        ' leaves SollCheck untouched.
                        Exit Function
                    End If
                Next

                Check = 10 - (Summe1 * 3 + Summe2) Mod 10
            ElseIf Len(NR) = 13 Then
                For Pos = 1 To 12
                    c = Mid(NR, Pos, 1)
                    If c >= "0" And c <= "9" Then
                        If Pos Mod 2 = 1 Then
                            Summe2 = CInt(Summe2 + Val(Mid(NR, Pos, 1)))
                        Else
                            Summe1 = CInt(Summe1 + Val(Mid(NR, Pos, 1)))
                        End If
                    Else
                        Exit Function
                    End If
                Next
            End If

            ' Lengths other than 8 or 13 leave both sums at 0, so Check becomes 0 and SollCheck
            ' "0".
            Check = 10 - (Summe1 * 3 + Summe2) Mod 10
            If Check = 10 Then Check = 0

            Try

                ' Val reads a non-digit last character as 0, so a final "X" is treated as the
                ' digit 0.
                If Len(NR) = 13 And Check = Val(Microsoft.VisualBasic.Right(NR, 1)) Then
                    EAN_Ok = True
                Else
                    EAN_Ok = False
                    SollCheck = Microsoft.VisualBasic.Chr(48 + Check)
                End If

            Catch ex As Exception
                EAN_Ok = False
                SollCheck = Microsoft.VisualBasic.Chr(48 + Check)
            End Try

        End If

    End Function

    ''' <summary>
    ''' Returns the text before the third hyphen, so "978-3-16-148410-0" gives "978-3-16". Fewer
    ''' than three hyphens give "".
    ''' </summary>
    Function Get_StammNr(ByVal Nummer As String) As String

        Dim Cnt As Integer
        Dim i As Integer

        For i = 0 To Nummer.Length - 1
            If Nummer.Chars(i) = "-" Then Cnt += 1
            If Cnt = 3 Then Return Left(Nummer, i)
        Next

        Return ""

    End Function

    ''' <summary>
    ''' True when VergleichString lies between Von and Bis with both ends included. The comparison
    ''' follows the project's Option Compare setting.
    ''' </summary>
    Function StringBetween(ByVal Von As String, ByVal VergleichString As String, ByVal Bis As String) As Boolean
        Return Von <= VergleichString And VergleichString <= Bis
    End Function

    ''' <summary>
    ''' Replaces accented Latin letters with their unaccented base letter, and Æ and æ become a
    ''' single "A" and "a". German umlauts, ß, Þ, þ and ð are not listed and pass through unchanged.
    ''' </summary>
    Function UmlauteErsetzenAutor(ByVal str As String)

        str = Replace(str, "À", "A")
        str = Replace(str, "Á", "A")
        str = Replace(str, "Â", "A")
        str = Replace(str, "Ã", "A")
        str = Replace(str, "Å", "A")
        str = Replace(str, "Æ", "A")
        str = Replace(str, "Ç", "C")
        str = Replace(str, "È", "E")
        str = Replace(str, "É", "E")
        str = Replace(str, "Ê", "E")
        str = Replace(str, "Ë", "E")
        str = Replace(str, "Ì", "I")
        str = Replace(str, "Í", "I")
        str = Replace(str, "Î", "I")
        str = Replace(str, "Ï", "I")
        str = Replace(str, "Ð", "D")
        str = Replace(str, "Ñ", "N")
        str = Replace(str, "Ò", "O")
        str = Replace(str, "Ó", "O")
        str = Replace(str, "Ô", "O")
        str = Replace(str, "Õ", "O")
        str = Replace(str, "Ø", "O")
        str = Replace(str, "Ù", "U")
        str = Replace(str, "Ú", "U")
        str = Replace(str, "Û", "U")
        str = Replace(str, "Ý", "Y")
        str = Replace(str, "à", "a")
        str = Replace(str, "á", "a")
        str = Replace(str, "â", "a")
        str = Replace(str, "ã", "a")
        str = Replace(str, "å", "a")
        str = Replace(str, "æ", "a")
        str = Replace(str, "ç", "c")
        str = Replace(str, "è", "e")
        str = Replace(str, "é", "e")
        str = Replace(str, "ê", "e")
        str = Replace(str, "ë", "e")
        str = Replace(str, "ì", "i")
        str = Replace(str, "í", "i")
        str = Replace(str, "î", "i")
        str = Replace(str, "ï", "i")
        str = Replace(str, "ñ", "n")
        str = Replace(str, "ò", "o")
        str = Replace(str, "ó", "o")
        str = Replace(str, "ô", "o")
        str = Replace(str, "õ", "o")
        str = Replace(str, "ø", "o")
        str = Replace(str, "ù", "u")
        str = Replace(str, "ú", "u")
        str = Replace(str, "û", "u")
        str = Replace(str, "ý", "y")
        str = Replace(str, "ÿ", "y")

        Return str

    End Function

End Module
