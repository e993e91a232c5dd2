' Bundles text helpers for article data: pulling values out of tag-delimited text, decoding HTML
' entities, several umlaut and accent transliterations, date and EAN formatting, word wrapping,
' and turning downloaded or Base64 bytes into images with a fallback picture. ParseOnix and
' ParseOnix_Cut share one lock object across all instances, while WordWrap depends on the instance
' field splitChars through Explode. getBase64String produces the text that Base64ToImage decodes,
' and the URL and XML umlaut functions come in encode/restore pairs. Many methods catch exceptions
' and return a fallback value ("", Nothing, the input or a placeholder image) instead of throwing.
Imports System.Text.RegularExpressions

''' <summary>
''' Its methods are instance members, so callers need an instance even though only splitChars is
''' per-instance state.
''' </summary>
Public Class clsString
    ''' <summary>
    ''' Separator set for WordWrap: space, hyphen, CR and LF. Explode keeps the hyphen on the word
    ''' before it and emits whitespace as separate parts; being a public instance field, a change
    ''' affects wrapping for that instance only.
    ''' </summary>
    Public splitChars() As Char = (" -" + Microsoft.VisualBasic.ControlChars.Cr + Microsoft.VisualBasic.ControlChars.Lf).ToCharArray()
    ''' <summary>
    ''' Shared across all instances, so every ParseOnix and ParseOnix_Cut call in the process runs
    ''' one at a time, including cuts that rewrite the caller's ByRef string.
    ''' </summary>
    Public Shared ThreadLock As New Object
    ''' <summary>
    ''' Builds a new Regex on each call and returns the number of non-overlapping matches; regexStr
    ''' is a pattern, not literal text, so "a.c" also counts "abc".
    ''' </summary>
    Public Function CountStrings(ByVal str As String, ByVal regexStr As String) As Integer
        Dim r As New Regex(regexStr)
        Dim m As MatchCollection = r.Matches(str)
        Return m.Count
    End Function
    ''' <summary>
    ''' Returns the trimmed text between the first FindStr and the next EndString, using 1-based
    ''' InStr/Mid positions. Example: OnixStr "&lt;b&gt;Title&lt;/b&gt;", FindStr "&lt;b&gt;": InStr
    ''' gives 1, PosStart becomes 4, the next "&lt;" is at 9, so Length is 5 and Mid returns
    ''' "Title". A missing FindStr or EndString gives "". OnixStr is ByRef but not changed here.
    ''' </summary>
    Public Function ParseOnix(ByRef OnixStr As String, ByVal FindStr As String, Optional ByVal EndString As String = "<", Optional ByVal allowZeroValue As Boolean = False) As String
        SyncLock ThreadLock
            ParseOnix = ""
            Try
                Dim LabelStr As String
                Dim PosStart As Integer
                Dim PosEnd As Integer
                Dim Length As Integer
                LabelStr = ""
                PosStart = InStr(OnixStr, FindStr)
                If PosStart > 0 Then
                    PosStart = PosStart + Len(FindStr)
                    PosEnd = InStr(PosStart, OnixStr, EndString)
                    If PosEnd > 0 Then
                        Length = PosEnd - PosStart
                        LabelStr = Mid(OnixStr, PosStart, Length)
                    End If
                Else
                    LabelStr = ""
                End If
                ' A bare "0" counts as no value unless allowZeroValue is True, so "<x>0<" with
                ' FindStr "<x>" yields "" by default.
                If Trim(LabelStr) = "0" And allowZeroValue = False Then
                    ParseOnix = ""
                Else
                    ParseOnix = Trim(LabelStr)
                End If
            Catch ex As Exception
                ParseOnix = ""
            End Try
        End SyncLock
    End Function
    ''' <summary>
    ''' Same extraction as ParseOnix but with 0-based Substring, after which it removes a section
    ''' from the caller's string. Not finding FindStr returns DefaultValue trimmed and leaves
    ''' OnixStr alone; any exception returns DefaultValue. Unlike ParseOnix, a "0" value is returned
    ''' as is.
    ''' </summary>
    Public Function ParseOnix_Cut(ByRef OnixStr As String, ByVal FindStr As String, Optional ByVal EndString As String = "<", Optional ByVal DefaultValue As String = "0") As String
        SyncLock ThreadLock
            ParseOnix_Cut = ""
            Try
                Dim LabelStr As String = ""
                Dim PosStart As Integer
                Dim PosEnd As Integer
                Dim Length As Integer
                Dim PosCutStart As Integer
                Dim PosCutEnd As Integer
                PosStart = InStr(OnixStr, FindStr)
                If PosStart > 0 Then
                    PosStart = PosStart + Len(FindStr)
                    PosEnd = InStr(PosStart, OnixStr, EndString)
                    If PosEnd > 0 Then
                        Length = PosEnd - PosStart
                        LabelStr = OnixStr.Substring(PosStart - 1, Length)
                    End If
                    ' Cut trace for "<b>Title</b>" with FindStr "<b>" and EndString "<":
                    ' PosCutStart = 4 - 3 = 1 and the count is 5 + 1 + 3 - 1 = 8, so Remove(1, 8)
                    ' drops 0-based indices 1 to 8 and OnixStr becomes "</b>". When no EndString
                    ' follows, Length stays 0 and the cut still removes Len(EndString) +
                    ' Len(FindStr) - 1 characters.
                    PosCutStart = PosStart - Len(FindStr)
                    PosCutEnd = Length + Len(EndString) + Len(FindStr) - 1
                    OnixStr = OnixStr.Remove(PosCutStart, PosCutEnd)
                Else
                    LabelStr = DefaultValue
                End If
                ParseOnix_Cut = Trim(LabelStr)
            Catch ex As Exception
                ParseOnix_Cut = DefaultValue
            End Try
        End SyncLock
    End Function
    ''' <summary>
    ''' Maps Nothing and "" to DefaultString; any other string, including whitespace-only text,
    ''' comes back unchanged.
    ''' </summary>
    Public Function nz(ByVal str As String, Optional ByVal DefaultString As String = "") As String
        If str Is Nothing Then Return DefaultString
        If IsDBNull(str) Then Return DefaultString
        If str.Equals(String.Empty) Then Return DefaultString
        Return str
    End Function
    ''' <summary>
    ''' Returns the downloaded bytes decoded as an Image, or the Buch resource when nothing arrives,
    ''' the bytes are empty, decoding throws, or the image is too small.
    ''' </summary>
    Public Function DownloadPicture(ByVal URI As String, ByVal VLBMode As Boolean) As Image
        Dim WebClient As System.Net.WebClient = New System.Net.WebClient()
        Dim dImage() As Byte = Nothing
        Dim dImage2 As Image
        Try
            If VLBMode Then ' VLB Login wenn nicht bereits geschehen
                If VLBSession = "" Then
                    Searchhandler.VLB.OpenDatabase()
                End If
                ' Checked again after OpenDatabase, so a session that is still empty skips the
                ' download, leaves dImage Nothing and falls through to the placeholder; a
                ' non-empty session is sent as a Bearer Authorization header.
                If VLBSession <> "" Then
                    WebClient.Headers.Add(System.Net.HttpRequestHeader.Authorization, "Bearer " + VLBSession)
                    dImage = WebClient.DownloadData(URI)
                End If
            Else
                dImage = WebClient.DownloadData(URI)
            End If
            If dImage Is Nothing Then
                Return My.Resources.Buch
            ElseIf dImage.Length = 0 Then
                Return My.Resources.Buch
            Else
                Dim stream As System.IO.MemoryStream
                stream = New IO.MemoryStream(dImage, 0, dImage.Length)
                stream.Write(dImage, 0, dImage.Length)
                dImage2 = Image.FromStream(stream, False)
                ' Uses Or, so an image whose width or height is 1 pixel or less counts as empty
                ' and gets the placeholder.
                If dImage2.Width <= 1 Or dImage2.Height <= 1 Then
                    Return My.Resources.Buch
                Else
                    Return dImage2
                End If
            End If
        Catch ex As Exception
            Return My.Resources.Buch
        End Try
    End Function
    ''' <summary>
    ''' Two-step extraction: first the text after "CBILD" up to "&lt;/annotation&gt;", then the
    ''' content between the annodata tags inside it. If either marker is missing, or a step yields
    ''' "0", ParseOnix returns "" and so does this method, which Base64ToImage turns into Nothing.
    ''' </summary>
    Public Function getBase64String(ByVal annotation As String) As String
        getBase64String = ""
        Dim AnnotationStr As String = annotation
        AnnotationStr = ParseOnix(AnnotationStr, "CBILD", "</annotation>")
        getBase64String = ParseOnix(AnnotationStr, "<annodata>", "</annodata>")
    End Function
    ''' <summary>
    ''' Returns Nothing for "" or for text that Convert.FromBase64String or Image.FromStream
    ''' rejects, so callers must check for Nothing. The stream is not closed; Image.FromStream
    ''' requires it to stay open for the lifetime of the Image.
    ''' </summary>
    Public Function Base64ToImage(ByVal base64String As String) As Image
        If base64String = "" Then Return Nothing
        Try
            Dim img As Image
            Dim pic As Byte() = Convert.FromBase64String(base64String)
            Dim stream As IO.MemoryStream
            stream = New IO.MemoryStream(pic, 0, pic.Length)
            ' Add buffer data into newly created stream object... '
            stream.Write(pic, 0, pic.Length)
            img = Image.FromStream(stream, True)
            Return img
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The lazy ".*?" ends each match at the first "&gt;", so "&lt;b&gt;x&lt;/b&gt;" becomes "x"
    ''' rather than losing everything between the outer brackets; "." does not match a newline, so a
    ''' tag split across lines stays.
    ''' </summary>
    Public Function ReplaceHTMLTAGS(ByVal str As String) As String
        Return Regex.Replace(str, "<.*?>", "")
    End Function
    ''' <summary>
    ''' Strips a few line-break tags and decodes a fixed list of HTML entities into characters,
    ''' replacing literally in the order written. Entities not listed, such as "&amp;#215;" or named
    ''' ones other than &amp;amp;, &amp;apos;, &amp;lt;, &amp;gt; and &amp;quot;, pass through
    ''' unchanged, and "&lt;/p&gt;" is not removed.
    ''' </summary>
    Public Function UmlauteErsetzen(ByVal str As String) As String

        str = Replace(str, "<BR>", "")
        str = Replace(str, "<br>", "")
        str = Replace(str, "<br />", "")
        str = Replace(str, "<p>", "")
        ' &#13; becomes a space and &#10; vanishes, so a CR LF pair leaves a single space.
        str = Replace(str, "&#13;", " ")
        str = Replace(str, "&#10;", "")
        str = Replace(str, "&#228;", "ä")
        str = Replace(str, "&#196;", "Ä")
        str = Replace(str, "&#246;", "ö")
        str = Replace(str, "&#214;", "Ö")
        str = Replace(str, "&#252;", "ü")
        str = Replace(str, "&#220;", "Ü")
        str = Replace(str, "&#223;", "ß")
        ' &amp; is decoded before &lt; and &gt;, so "&amp;lt;" ends as "<". Moving these lines
        ' changes that result.
        str = Replace(str, "&amp;", "&")
        str = Replace(str, "&apos;", "'")
        str = Replace(str, "&lt;", "<")
        str = Replace(str, "&gt;", ">")
        ' &quot; is dropped, not turned into a quote mark.
        str = Replace(str, "&quot;", "")

        ' The loop builds "&#160;" through "&#191;" and deletes each, so these numeric entities
        ' vanish instead of being decoded: "a&#170;b" becomes "ab".
        For AscCode As Integer = 160 To 191
            str = Replace(str, "&#" & AscCode.ToString & ";", "")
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

        Return clsBaseFunctions.nz(str)
    End Function
    ''' <summary>
    ''' Transliterates German umlauts and ß into ASCII pairs, e.g. "Größe" becomes "Groesse"; other
    ''' accented letters are left alone. The catch swallows any error and the final check turns a
    ''' Nothing result into "".
    ''' </summary>
    Public Function UmlauteErsetzenXML(ByVal str As String) As String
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
        If str Is Nothing Then str = ""
        Return str
    End Function
    ''' <summary>
    ''' Percent-encodes only these seven characters; UmlauteWiederherstellenURL reverses exactly
    ''' these codes, so a "%E4" that was already in the text also comes back as "ä".
    ''' </summary>
    Public Function UmlauteErsetzenURL(ByVal str As String) As String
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
    ''' Inverse of UmlauteErsetzenURL for the same seven codes; matching is on upper-case hex only,
    ''' so "%e4" stays as it is.
    ''' </summary>
    Public Function UmlauteWiederherstellenURL(ByVal str As String) As String
        str = Replace(str, "%E4", "ä")
        str = Replace(str, "%C4", "Ä")
        str = Replace(str, "%F6", "ö")
        str = Replace(str, "%D6", "Ö")
        str = Replace(str, "%FC", "ü")
        str = Replace(str, "%DC", "Ü")
        str = Replace(str, "%DF", "ß")

        Return str
    End Function
    ''' <summary>
    ''' Replaces every listed umlaut, ß and accented letter with "_", which in a LIKE pattern
    ''' matches any single character: "Müller" becomes "M_ller" and would match "Müller" or "Muller"
    ''' but not "Mueller". The replaced string is returned typed as Object.
    ''' </summary>
    Public Function UmlauteSQLite(ByVal str As String) As Object
        str = Replace(str, "ä", "_")
        str = Replace(str, "Ä", "_")
        str = Replace(str, "ö", "_")
        str = Replace(str, "Ö", "_")
        str = Replace(str, "ü", "_")
        str = Replace(str, "Ü", "_")
        str = Replace(str, "ß", "_")
        str = Replace(str, "À", "_")
        str = Replace(str, "Á", "_")
        str = Replace(str, "Â", "_")
        str = Replace(str, "Ã", "_")
        str = Replace(str, "Ä", "_")
        str = Replace(str, "Å", "_")
        str = Replace(str, "Æ", "_")
        str = Replace(str, "Ç", "_")
        str = Replace(str, "È", "_")
        str = Replace(str, "É", "_")
        str = Replace(str, "Ê", "_")
        str = Replace(str, "Ë", "_")
        str = Replace(str, "Ì", "_")
        str = Replace(str, "Í", "_")
        str = Replace(str, "Î", "_")
        str = Replace(str, "Ï", "_")
        str = Replace(str, "Ð", "_")
        str = Replace(str, "Ñ", "_")
        str = Replace(str, "Ò", "_")
        str = Replace(str, "Ó", "_")
        str = Replace(str, "Ô", "_")
        str = Replace(str, "Õ", "_")
        str = Replace(str, "Ö", "_")
        str = Replace(str, "Ø", "_")
        str = Replace(str, "Ù", "_")
        str = Replace(str, "Ú", "_")
        str = Replace(str, "Û", "_")
        str = Replace(str, "Ü", "_")
        str = Replace(str, "Ý", "_")
        str = Replace(str, "Þ", "_")
        str = Replace(str, "ß", "_")
        str = Replace(str, "à", "_")
        str = Replace(str, "á", "_")
        str = Replace(str, "â", "_")
        str = Replace(str, "ã", "_")
        str = Replace(str, "ä", "_")
        str = Replace(str, "å", "_")
        str = Replace(str, "æ", "_")
        str = Replace(str, "ç", "_")
        str = Replace(str, "è", "_")
        str = Replace(str, "é", "_")
        str = Replace(str, "ê", "_")
        str = Replace(str, "ë", "_")
        str = Replace(str, "ì", "_")
        str = Replace(str, "í", "_")
        str = Replace(str, "î", "_")
        str = Replace(str, "ï", "_")
        str = Replace(str, "ð", "_")
        str = Replace(str, "ñ", "_")
        str = Replace(str, "ò", "_")
        str = Replace(str, "ó", "_")
        str = Replace(str, "ô", "_")
        str = Replace(str, "õ", "_")
        str = Replace(str, "ö", "_")
        str = Replace(str, "ø", "_")
        str = Replace(str, "ù", "_")
        str = Replace(str, "ú", "_")
        str = Replace(str, "û", "_")
        str = Replace(str, "ü", "_")
        str = Replace(str, "ý", "_")
        str = Replace(str, "þ", "_")
        str = Replace(str, "ÿ", "_")

        Return str
    End Function
    ''' <summary>
    ''' Folds accented Latin letters to plain ASCII letters, e.g. "Café Señor" becomes "Cafe Senor",
    ''' and Æ/æ become a single "A"/"a". German umlauts, ß, Þ and þ are not in the list and stay
    ''' unchanged.
    ''' </summary>
    Public Function UmlauteBratavanKritErsetzen(ByVal str As String) As String
        str = Replace(str, "À", "A")
        str = Replace(str, "Á", "A")
        str = Replace(str, "Â", "A")
        str = Replace(str, "Ã", "A")
        str = Replace(str, "Å", "A")
        str = Replace(str, "Æ", "A")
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
        str = Replace(str, "ð", "o")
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
    ''' <summary>
    ''' Reverses UmlauteErsetzenXML by plain substring replacement, so any matching pair changes:
    ''' "Michael" becomes "Michäl" and, with auchSS True, "Klasse" becomes "Klaße". Pass auchSS
    ''' False to keep "ss". Only the exact lower-case and title-case pairs match; "AE" is left
    ''' alone.
    ''' </summary>
    Public Function UmlauteWiederherstellenXML(ByVal str As String, Optional ByVal auchSS As Boolean = True) As String
        str = Replace(str, "ae", "ä")
        str = Replace(str, "Ae", "Ä")
        str = Replace(str, "oe", "ö")
        str = Replace(str, "Oe", "Ö")
        str = Replace(str, "ue", "ü")
        str = Replace(str, "Ue", "Ü")
        If auchSS = True Then
            str = Replace(str, "ss", "ß")
        End If

        Return str
    End Function
    ''' <summary>
    ''' Removes markers made of º, two digits and º, from º00º to º99º: "Titelº12º" becomes "Titel".
    ''' A marker with one or three digits stays.
    ''' </summary>
    Public Function ReplaceStrangeKNVZeichen(ByVal str As String) As String
        For i As Integer = 0 To 99
            str = Replace(str, "º" & i.ToString("00") & "º", "")
        Next
        Return str
    End Function
    ''' <summary>
    ''' Turns a date string into a year or a dashed date depending on art; "" and "0" give "".
    ''' Dotted input is only ever split for the year, and for DatumArt.Datum it is returned
    ''' unchanged.
    ''' </summary>
    Public Function UmbreitMakeDate(ByVal str As String, Optional art As DatumArt = DatumArt.Datum) As String
        If str = "" Or str = "0" Then Return ""
        If str.Contains(".") Then
            Dim arr() As String = str.Split("."c)
            Select Case art
                ' With two parts the second is tried before the first; with three the order is
                ' middle, last, first, and the first part of exactly four characters wins:
                ' "12.03.2021" gives "2021", "2021.05" gives "2021". If no part has four
                ' characters the input is returned.
                Case DatumArt.Year
                    If arr.Length = 2 Then
                        If arr(1).Length = 4 Then
                            Return arr(1)
                        ElseIf arr(0).Length = 4 Then
                            Return arr(0)
                        End If
                        Return str
                    ElseIf arr.Length = 3 Then
                        If arr(1).Length = 4 Then
                            Return arr(1)
                        ElseIf arr(2).Length = 4 Then
                            Return arr(2)
                        ElseIf arr(0).Length = 4 Then
                            Return arr(0)
                        End If
                        Return str
                    Else
                        Return str
                    End If
                Case DatumArt.Datum
                    Return str
                Case Else
                    Return str
            End Select

        End If
        ' Undotted input is read as yyyymmdd: Year takes the first four characters and Datum
        ' inserts dashes after positions 4 and 6, so "20210312" becomes "2021-03-12". Mid returns
        ' "" past the end instead of failing, so "2021" becomes "2021--".
        Select Case art
            Case DatumArt.Year
                Try
                    Dim MakeDate As String = Mid(str, 1, 4)
                    Return MakeDate
                Catch ex As Exception
                    Return str
                End Try

            Case DatumArt.Datum
                Try
                    Dim MakeDate As String = Mid(str, 1, 4) & "-" & Mid(str, 5, 2) & "-" & Mid(str, 7)
                    Return MakeDate
                Catch ex As Exception
                    Return str
                End Try
            Case Else
                Return str
        End Select
    End Function
    ''' <summary>
    ''' Rebuilds str with line breaks so lines stay within width characters, working on the parts
    ''' from Explode. A part that would overflow the current line starts a new one; a part longer
    ''' than width is cut into chunks of width-1 characters, each followed by "-" and a line break,
    ''' so width must be at least 2. Width 5 turns "abcdefghij" into "abcd-", "efgh-" and then "ij".
    ''' </summary>
    Public Function WordWrap(ByVal str As String, ByVal width As Integer) As String

        Dim strArray() As String = Explode(str, splitChars)
        Dim lineLength As Integer = 0
        Dim returnStringBuilder As New System.Text.StringBuilder()

        For i As Integer = 0 To strArray.Length - 1

            Dim strPart As String = strArray(i)

            ' Separator parts count toward lineLength too, and a CR or LF part from the input is
            ' appended like any other part without resetting lineLength.
            If lineLength + strPart.Length > width Then
                If lineLength > 0 Then
                    returnStringBuilder.Append(System.Environment.NewLine)
                    lineLength = 0
                End If

                While strPart.Length > width
                    returnStringBuilder.Append(strPart.Substring(0, width - 1) + "-")
                    strPart = strPart.Substring(width - 1)
                    returnStringBuilder.Append(System.Environment.NewLine)
                End While


                ' An empty char array makes TrimStart remove leading whitespace, so a space part
                ' that triggered the break is dropped instead of opening the new line.
                strPart = strPart.TrimStart(New Char() {})
            End If

            returnStringBuilder.Append(strPart)
            lineLength += strPart.Length

        Next

        Return returnStringBuilder.ToString()

    End Function
    ''' <summary>
    ''' Splits at any char in splitChars: whitespace separators become their own elements, any other
    ''' separator stays attached to the word before it, so "a-b c" gives "a-", "b", " ", "c".
    ''' Adjacent separators yield empty words and a trailing separator yields a final "".
    ''' </summary>
    Public Function Explode(ByVal str As String, ByVal splitChars As Char()) As String()
        Dim parts As New List(Of String)
        Dim starti As Integer = 0

        Do
            Dim splitIndex As Integer = str.IndexOfAny(splitChars, starti)

            If splitIndex = -1 Then
                parts.Add(str.Substring(starti))
                Return parts.ToArray()
            End If

            Dim word As String = str.Substring(starti, splitIndex - starti)
            Dim nextChar As Char = str.Substring(splitIndex, 1)(0)

            If Char.IsWhiteSpace(nextChar) Then

                parts.Add(word)
                parts.Add(nextChar.ToString())
            Else

                parts.Add(word & nextChar)
            End If

            starti = splitIndex + 1
        Loop
    End Function
    ''' <summary>
    ''' Returns the text from one character after where find begins, via Mid(str, ind + 1):
    ''' "key=value" with "=" gives "value", while for a longer find the rest of the match stays in
    ''' front. Empty str, empty find or no match give "".
    ''' </summary>
    Public Function getStringAfterString(ByVal str As String, ByVal find As String) As String
        Dim erg As String = ""
        If Not str = "" And Not find = "" Then
            Dim ind As Integer = InStr(str, find)
            If ind > 0 Then
                erg = Mid(str, ind + 1)
                Return erg
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' For numbers IsISBN accepts, inserts a hyphen before the 4th, 5th, 10th and 13th characters;
    ''' the hyphenated form is returned only if it is exactly 14 characters long, otherwise EAN
    ''' comes back unchanged.
    ''' </summary>
    Public Function getEANWithSeperator(ByVal EAN As String) As String
        Dim ret As String = ""
        If IsISBN(EAN) Then
            For i As Integer = 1 To EAN.Length
                Select Case i
                    Case 4
                        ret = ret & "-"
                    Case 5
                        ret = ret & "-"
                    Case 10
                        ret = ret & "-"
                    Case 13
                        ret = ret & "-"
                End Select
                ret = ret & Mid(EAN, i, 1)
            Next
            If ret.Length = 14 Then
                Return ret
            Else
                Return EAN
            End If
        Else
            Return EAN
        End If
    End Function
    ''' <summary>
    ''' True for "" and for whitespace-only text, because Trim runs before the comparison.
    ''' </summary>
    Public Function StringLeer(ByVal st As String) As Boolean
        Dim erg As Boolean = False
        erg = Trim(st) = ""
        Return erg

    End Function
    ''' <summary>
    ''' Accepts NR when WhichKey(NR, True) equals any of three number kinds of clsArtikelFunctions;
    ''' since Or evaluates every operand, WhichKey runs three times per check.
    ''' </summary>
    Public Function IsISBN(ByVal NR As String) As Boolean
        Dim func As New clsArtikelFunctions
        Dim erg As Boolean = func.WhichKey(NR, True) = func.EAN_mit_ISBN_Nummer Or func.WhichKey(NR, True) = func.ISBN_Nummer Or func.WhichKey(NR, True) = func.EAN_Nummer
        func = Nothing
        Return erg
    End Function
    ''' <summary>
    ''' Replaces each entry of ReplaceString in array order, so later entries see the output of
    ''' earlier ones; if anything throws, the string as replaced so far is returned.
    ''' </summary>
    Public Function ReplaceMisc(ByVal BaseString As String, ByVal ReplaceString() As String, ByVal newString As String) As String
        Dim str As String = BaseString
        Try
            For i As Integer = 0 To ReplaceString.Count - 1
                str = Replace(str, ReplaceString(i), newString)
            Next
            Return str
        Catch ex As Exception
            Return str
        End Try
    End Function
    ''' <summary>
    ''' Inserts a comma after the first pos characters: "12345" with pos 3 gives "123,45" and pos 5
    ''' gives "12345,". An empty str, a negative pos, or a pos beyond the length (Right then gets a
    ''' negative count and throws) returns "".
    ''' </summary>
    Public Function InsertCharAtPos(ByVal str As String, ByVal pos As Integer) As String
        Dim strLeft As String = ""
        Dim strRight As String = ""
        If str = "" Or pos < 0 Then Return ""
        Try
            strLeft = Left(str, pos)
            strRight = Right(str, Len(str) - pos)
        Catch ex As Exception
            Return ""
        End Try
        Return strLeft & "," & strRight
    End Function
    ''' <summary>
    ''' Splits on single spaces and rebuilds the text from the distinct words, each followed by a
    ''' space, so the result always ends with " ". Comparison is exact and case-sensitive: "Buch
    ''' buch" keeps both, and consecutive spaces add an empty word.
    ''' </summary>
    Public Function DoppelteStringsEntfernen(ByVal orginaltext As String) As String
        Dim fullText As String = orginaltext
        Dim words As String() = fullText.Split(New Char() {" "c})

        ' Choose a Dictionary and add words to a Dictionary.
        ' ... A Dictionary prevents the insertion of duplicate keys.
        '     ... This line of code sets the string key and a dummy value of true.
        Dim wordDictionary As New Dictionary(Of String, Object)

        ' Loop over words array.
        ' ... Store each string in the Dictionary.
        For Each word As String In words
            wordDictionary(word) = True
        Next

        ' ... Loop over dictionary Key collection.
        Dim resultBuilder As New Text.StringBuilder
        For Each key As String In wordDictionary.Keys
            resultBuilder.Append(CStr(key) & " ")
        Next
        Return resultBuilder.ToString()
    End Function
    ''' <summary>
    ''' Collects words that CountStrings finds more than once, each prefixed with a space, e.g. "
    ''' an". Each word is used as a regex pattern and counted anywhere in the text, so in "an ant"
    ''' the word "an" counts twice. The Contains check on the growing result also skips words that
    ''' are substrings of earlier ones.
    ''' </summary>
    Public Function DoppelteStringsZurueckgeben(ByVal orginaltext As String) As String
        DoppelteStringsZurueckgeben = ""
        Dim str As String() = orginaltext.Split(New Char() {" "c})
        For i As Integer = 0 To str.Count - 1
            If CountStrings(orginaltext, Trim(str(i))) > 1 Then
                If Not DoppelteStringsZurueckgeben.Contains(Trim(str(i))) Then DoppelteStringsZurueckgeben = DoppelteStringsZurueckgeben + " " + Trim(str(i))
            End If
        Next
    End Function
    ''' <summary>
    ''' Removes every entry of SuchArt.AlleKritPrefixe wherever it occurs in strStichwort, not only
    ''' at the start, via ReplaceMisc.
    ''' </summary>
    Public Function deleteKritPrefix(ByVal strStichwort As String) As String
        deleteKritPrefix = ""

        deleteKritPrefix = ReplaceMisc(strStichwort, SuchArt.AlleKritPrefixe, "")

    End Function
    ''' <summary>
    ''' Returns str up to and including the first find: "abc|def" with "|" gives "abc|". If find is
    ''' absent InStr yields 0 and the length becomes Len(find) - 1, so a one-character find returns
    ''' "".
    ''' </summary>
    Public Function getStringBetween(ByVal str As String, ByVal find As String) As String
        getStringBetween = ""
        getStringBetween = str.Substring(0, InStr(str, find) + Len(find) - 1)

    End Function
    ''' <summary>
    ''' Replaces each listed character, selected by its Asc code, with the Chr code given, one
    ''' position at a time; Asc and Chr work through the system ANSI code page, so results depend on
    ''' it. The length never changes, so Zaehler stays aligned, and as the loop moves past each
    ''' replaced position, a produced code such as Chr(252) is not converted again.
    ''' </summary>
    Public Function WinToDos(ByVal Zeile As String) As String
        Dim zl As String = Zeile
        Dim Zaehler As Integer
        For Zaehler = 1 To Len(zl)
            Select Case Asc(Mid(zl, Zaehler, 1))
                Case 220 'Ü
                    zl = Left(zl, Zaehler - 1) & Chr(154) & Mid(zl, Zaehler + 1)
                Case 214 'Ö
                    zl = Left(zl, Zaehler - 1) & Chr(153) & Mid(zl, Zaehler + 1)
                Case 196 'Ä
                    zl = Left(zl, Zaehler - 1) & Chr(142) & Mid(zl, Zaehler + 1)
                Case 252 'ü
                    zl = Left(zl, Zaehler - 1) & Chr(129) & Mid(zl, Zaehler + 1)
                Case 246 'ö
                    zl = Left(zl, Zaehler - 1) & Chr(148) & Mid(zl, Zaehler + 1)
                Case 228 'ä
                    zl = Left(zl, Zaehler - 1) & Chr(132) & Mid(zl, Zaehler + 1)
                Case 223 'ß
                    zl = Left(zl, Zaehler - 1) & Chr(225) & Mid(zl, Zaehler + 1)
                Case 176 '°
                    zl = Left(zl, Zaehler - 1) & Chr(248) & Mid(zl, Zaehler + 1)
                Case 179 '³
                    zl = Left(zl, Zaehler - 1) & Chr(252) & Mid(zl, Zaehler + 1)
                Case 178 '²
                    zl = Left(zl, Zaehler - 1) & Chr(253) & Mid(zl, Zaehler + 1)
            End Select
        Next Zaehler

        WinToDos = zl
    End Function
    ''' <summary>
    ''' Deletes ASCII letters, German umlauts, ß and backslashes, then every ".", so "1.234,50EUR"
    ''' becomes "1234,50". Commas and other symbols are kept.
    ''' </summary>
    Public Function getNumericFromString(ByVal str As String) As String
        Dim r As New Regex("[a-zA-ZüöäÜÖÄß\\s\\n]")
        str = r.Replace(str, String.Empty)
        str = Replace(str, ".", "")
        Return str
    End Function
    ''' <summary>
    ''' Deletes the digits 0 to 9 one at a time; a Nothing str makes the first Replace throw, the
    ''' catch leaves neu Nothing and the check below returns "".
    ''' </summary>
    Public Function removeNumbersFromString(ByVal str As String) As String
        Dim neu As String = str
        Try
            For i As Integer = 0 To 9
                neu = neu.Replace(i.ToString, "")
            Next
        Catch ex As Exception

        End Try

        If neu Is Nothing Then neu = ""
        Return neu
    End Function
    ''' <summary>
    ''' Replaces the selection, or inserts at the caret when nothing is selected, then puts the
    ''' caret after the first occurrence of insertString in the new text. InStr is 1-based, so
    ''' adding the length and subtracting 1 gives the 0-based index just past the match: "ab" with
    ''' caret 1 and "X" gives "aXb" with caret 2. If insertString already appeared earlier, the
    ''' caret lands after that earlier copy.
    ''' </summary>
    Public Sub insertStringOnTextboxSelection(ByRef txt As TextBox, ByVal insertString As String)
        Dim CursorSelectStart As Integer = txt.SelectionStart
        If insertString = "" Then Exit Sub
        Try

            If txt.SelectionLength = 0 Then
                txt.Text = txt.Text.Insert(txt.SelectionStart, insertString)
            Else
                txt.Text = txt.Text.Remove(txt.SelectionStart, txt.SelectionLength).Insert(txt.SelectionStart, insertString)
            End If
            Dim CursorPos As Integer = InStr(txt.Text, insertString) + insertString.Length - 1
            txt.Select(CursorPos, 0)
        Catch ex As Exception

        End Try
    End Sub
    Public Function isValidEmail(ByVal emailAdresse As String) As Boolean
        If Trim(emailAdresse) = "" Then Return False
        Return Regex.IsMatch(emailAdresse, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")

        ' ^ = Der Anfang der Eingabezeichenfolge muss mit dem Muster übereinstimmen.
        '
        ' ( ... ) = Partitionieren. Übereinstimmung mit vollständigem Muster als eine Einheit behandeln.
        '
        ' [ ... ] = Zeichenklasse. Die angegebenen Zeichen sind zulässig.
        '
        ' 0-9 = Bereich. Eine beliebige Zahl.
        '
        ' a-z = Bereich. Ein beliebiger Kleinbuchstabe (von "a" bis "z").
        '
        ' A-Z = Bereich. Ein beliebiger Großbuchstabe (von "A" bis "Z").
        '
        ' X* = Klammerausdruck. Null oder mehr aufeinanderfolgende Zeichen im Klammerausdruck.
        '
        ' \w = Wort. Ein beliebiger alphanumerische Zeichen, entspricht [a-zA-Z0-9_].
        '
        ' X+ = Klammerausdruck. Mindestens ein Zeichen im Klammerausdruck.
        '
        ' \. = Escape. Achtet das letztes Zeichen auf das darauf folgende Zeichen, selbst wenn das Zeichen als ein Sonderzeichen gelten würde (z.B., "." hat in RegEx eine spezielle Funktionen).
        '
        ' $ = Das Ende der Eingabezeichenfolge muss mit dem Muster übereinstimmen.
    End Function
    ''' <summary>
    ''' Turns a value of "0" into "" in the four number fields of a non-Nothing article; a Nothing
    ''' article is ignored and errors from the property accessors are swallowed.
    ''' </summary>
    Public Sub checkEAN(ByRef artikel As clsBaseArtikel)
        If artikel Is Nothing = False Then
            Try
                If artikel.EAN = "0" Then artikel.EAN = ""
                If artikel.ISBN = "0" Then artikel.ISBN = ""
                If artikel.EANFormatiert = "0" Then artikel.EANFormatiert = ""
                If artikel.ISBNFormatiert = "0" Then artikel.ISBNFormatiert = ""
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Lowercases first because ToTitleCase leaves all-uppercase words unchanged, so "HARRY POTTER"
    ''' becomes "Harry Potter"; casing rules follow CurrentCulture.
    ''' </summary>
    Public Function CapitalizeString(ByVal str As String) As String
        Return System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase(str.ToLower)
    End Function
End Class
