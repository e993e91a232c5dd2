' Drives a serial customer display. The constructor stores the display type and log path, gets a
' SerialPort for the port name and sends start-up sequences through Schreibe. Schreibe opens the
' port on demand through OpenConnection. It then rewrites the text for the configured display
' type, encodes it as UTF-8, patches or compacts the bytes per type and writes them, and for some
' types it pauses the calling thread afterwards. Löschen picks a clear sequence per type and sends
' it through Schreibe, and closeConnection closes the port. Open, write and close failures are
' logged to logPath instead of being thrown.
Option Explicit On

Imports System.IO
Imports System.IO.Ports

Public Class DisplayLowLevel
    ''' <summary>
    ''' Serial port obtained in the constructor. It stays closed until the first Schreibe or Löschen
    ''' call opens it, and stays open until closeConnection.
    ''' </summary>
    Dim objSer As SerialPort
    ''' <summary>
    ''' Display type chosen at construction; every branch in Schreibe and Löschen is selected by it.
    ''' </summary>
    Dim DisplayTyp As SerialPortClient.KassenDisplayConfig
    ''' <summary>
    ''' Log file target for every failure message; each message is appended.
    ''' </summary>
    Dim logPath As String = ""
    ''' <summary>
    ''' Öffnet den COM-Port bei instanziierung (Dimension)
    ''' </summary>
    ''' <param name="Portname"></param>
    ''' <param name="DisplayTyp"></param>
    ''' <param name="logPath"></param>
    Public Sub New(Portname As String, DisplayTyp As SerialPortClient.KassenDisplayConfig, logPath As String)
        ' The fields are set before anything is sent, because Schreibe reads DisplayTyp and
        ' logPath.
        Me.DisplayTyp = DisplayTyp
        Me.logPath = logPath
        objSer = SerialPortClient.getKassendisplayConfig(DisplayTyp, Portname)
        ' The start-up bytes go through Schreibe, so the first of them opens the port. For the
        ' listed DSP840, CD5220 and EPSON types, each call also sleeps the default 100 ms. With
        ' NODISPLAY, Schreibe returns at once and nothing is sent.
        If Not DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110China Then
            Call Schreibe(Chr(27) & "@")
            Call Schreibe(Chr(27) & "R2")
            ' The third sequence is skipped for JD8035_002 and BCD_2000, as well as for
            ' EPSON_DM110China, which gets none of the sequences.
            If Not DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 And Not DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
                Call Schreibe(Chr(31) & "C0")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Öffnen der Verbindung (private Methode)
    ''' </summary>
    Private Function OpenConnection() As Boolean
        ' Timeouts are set only when the port is actually being opened. An already open port is
        ' reported as success without touching it.
        If Not objSer.IsOpen = True Then
            Try
                objSer.ReadTimeout = 1000
                objSer.WriteTimeout = 1000
                objSer.Open()
                Return objSer.IsOpen
            Catch ex As Exception
                ' A failed open is logged and reported as False. The next Schreibe or Löschen call
                ' tries to open again, so a missing display logs once per call.
                Log.Write(logPath, "Kassendisplay - OpenConnection auf " & objSer.PortName & " fehlgeschlagen - Reason:" & vbNewLine & ex.Message, FileMode.Append)
                Return False
            End Try
        End If

        Return True
    End Function


    ''' <summary>
    ''' Eine Zeichenkette auf das Display schreiben
    ''' </summary>
    ''' <param name="St"></param>
    ''' <param name="stdTextMode"></param>
    Public Overloads Sub Schreibe(St As String, Optional stdTextMode As Boolean = False, Optional WaitIntervalMilliseconds As Integer = 100)


        ' count is never assigned, so it stays 0.
        Dim count As Long
        Dim a() As Byte
        Dim Ende As Integer
        Dim zl2() As Byte

        ' NODISPLAY skips both the port and all text handling.
        If DisplayTyp = SerialPortClient.KassenDisplayConfig.NODISPLAY Then
            Return
        End If

        If OpenConnection() = False Then Return

        ' zl is the working copy that the per-type branches rewrite. St is kept for the B24
        ' branch, which restarts from the untouched input.
        Dim zl = St

        'Zeichen in die Zeile einsetzen
        If DisplayTyp = SerialPortClient.KassenDisplayConfig.CD5220 Then
            'Kein Einfügen, so trennen
            Do
                ' Each pass keeps the CR of the first CR LF pair and drops the LF. The loop ends
                ' once no CR LF pair remains. Example: "A" & vbCrLf & "B" becomes "A" & vbCr &
                ' "B".
                Ende = InStr(zl, vbCrLf)
                If Ende = 0 Then Exit Do
                'Zeile kürzen
                zl = Left(zl, Ende) + Mid(zl, Ende + 2)
            Loop
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_SER Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D10 Then
            ' For these two types, the German umlauts and ß are swapped for single ASCII
            ' characters before encoding. They then pass through UTF-8 as one byte each and are
            ' not touched by the byte table below.
            zl = Replace(zl, "Ä", "[")
            zl = Replace(zl, "Ö", "\")
            zl = Replace(zl, "Ü", "]")
            zl = Replace(zl, "ä", "{")
            zl = Replace(zl, "ö", "|")
            zl = Replace(zl, "ü", "}")
            zl = Replace(zl, "ß", "~")

        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840 Then
            'ASCII to DOS:
            zl = WinToDos(zl)
        ElseIf Not DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B10 And DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B24 Then
            If stdTextMode Then
                zl = Left(St, 20)
                zl = zl.PadRight(20)
            End If
        ElseIf Not DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_UD10 Then
            If DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_U10 Or
               DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D24 Then

                ' Only text of 4 to 19 characters is padded. It is padded to 22 characters if it
                ' contains a lowercase ä, ö, ü or ß, otherwise to 21, and then cut to 20. Example:
                ' "Summe" (5) gets 16 spaces, giving 21 characters, and is cut to 20. Uppercase
                ' umlauts are not checked.
                If zl.Length > 3 And zl.Length < 20 Then
                    'Extrastunde, um die Anzahl der Umlaute rauszurechnen.
                    Dim numberOfLeerzeichen As Integer
                    If zl.Contains("ä") Or zl.Contains("ö") Or zl.Contains("ü") Or zl.Contains("ß") Then
                        numberOfLeerzeichen = 22 - zl.Length
                        Log.Write(logPath, "Kassendisplay - Umlaute U10 22", FileMode.Append)
                    Else
                        numberOfLeerzeichen = 21 - zl.Length
                        Log.Write(logPath, "Kassendisplay - Umlaute U10 21", FileMode.Append)
                    End If

                    For i As Integer = 1 To numberOfLeerzeichen
                        zl = zl & " "
                    Next
                End If

                ' The cut applies to every length, so longer text is also limited to 20
                ' characters.
                zl = Left(zl, 20)
            ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110China Then
                'Display Epson DM-D110
                'Im Handbuch: nach einem CR wird automatisch CR und LF ausgeführt im StardardModus (Serial-Interface)
                'Im Altprogramm: automatischer Zeilenumbruch auf Zeile 2, wenn Text zu groß wird. (auch im .NET auslösen).
                'Im .NET: kein CR/LF senden
                Do
                    Ende = InStr(zl, vbCrLf)
                    If Ende = 0 Then Exit Do
                    'Zeile kürzen
                    If DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110 Then
                        ' For EPSON_DM110, a text that is exactly vbCrLf becomes empty. Otherwise
                        ' the CR is removed and the LF kept, and the loop repeats until no CR LF
                        ' pair is left.
                        If Len(zl) = 2 Then
                            zl = ""
                        Else
                            zl = Left(zl, Ende - 1) + Mid(zl, Ende + 1)
                        End If
                    Else
                        ' EPSON_DM110China leaves its CR LF pairs in place; the loop only runs for
                        ' the DM110 type.
                        Exit Do
                    End If
                Loop
            ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8036 Then
                ' Only the first CR LF pair is handled: its CR is kept and its LF dropped. Any
                ' later pairs stay as they are.
                Ende = InStr(zl, vbCrLf)
                If Ende > 0 Then
                    'Zeile kürzen
                    zl = Left(zl, Ende) + "" + Mid(zl, Ende + 2)
                End If
            ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035 Then
                ' Same CR LF handling as JD8036. Text without a line break, other than a lone form
                ' feed, is padded with spaces to at least 20 characters; longer text is not cut.
                Ende = InStr(zl, vbCrLf)
                If Ende > 0 Then
                    'Zeile kürzen
                    zl = Left(zl, Ende) + "" + Mid(zl, Ende + 2)
                ElseIf Not zl = Chr(12) Then
                    'mit Blank auffüllen
                    zl = zl.PadRight(20, " "c)
                End If
            ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
                ' Text containing CR LF is left unchanged here; its LF bytes are zeroed and
                ' dropped later. Otherwise the text is padded to 20 characters, unless it is a
                ' lone form feed.
                Ende = InStr(zl, vbCrLf)
                If Ende > 0 Then
                ElseIf Not zl = Chr(12) Then
                    'mit Blank auffüllen
                    zl = zl.PadRight(20, " "c)
                End If
            ElseIf Not DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 And Not DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
                If DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8034 Then
                End If
            End If
        End If


        'Ist eine MsgBox offen und wird quasi parallel das Display beschreiben 
        'führt das nebenstehende Statement zu einem Absturz.
        If zl Is Nothing Then zl = ""
        ' Ende is the byte count to send. UTF-8 makes it larger than the character count for any
        ' non-ASCII character. The branches below reset it whenever they replace the buffer.
        Ende = System.Text.Encoding.UTF8.GetBytes(zl).Length
        a = System.Text.Encoding.UTF8.GetBytes(zl)

        If DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8036 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 _
                                        Or DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8034 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_UD10 _
                                        Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_U10 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D24 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B10 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B24 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110China Then
            'Umlaute zu sinnvollen Zeichenersetzungen am Display durchführen.
            For i As Integer = 0 To a.Count - 1
                Select Case a.ElementAt(i)
                    Case 10, 13                                     'LF, CR
                        ' Both CR and LF are zeroed for U10 and D24. Only LF is zeroed for
                        ' JD8035_002 and BCD_2000, so their CR survives as the line break.
                        If DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_U10 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D24 Then
                            a(i) = 0
                        End If
                        If DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
                            If a(i) = 10 Then           'LF
                                a(i) = 0
                            End If
                        End If
                    Case 130, 172                                         'custom umlaute für DSP840 


                        If DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
                            a(i) = 0
                        End If
                    Case 159
                        If DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
                            a(i) = 224           'ß
                        End If


                    Case 226
                        If DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
                            a(i) = 7                    '"
                        End If
                    ' These values are changed for every type in the list, unlike the cases above,
                    ' which only act for some of the types.
                    Case 131, 194, 195
                        a(i) = 0
                    Case 132
                        a(i) = 142                  'Ä
                    Case 150
                        a(i) = 153                  'Ö
                    Case 156
                        a(i) = 154                  'Ü
                    Case 164
                        a(i) = 132                  'ä
                    Case 182
                        a(i) = 148                  'ö
                    Case 188
                        a(i) = 129                  'ü
                    Case 169
                        a(i) = 130                  'é
                    Case 168
                        a(i) = 138                  'è
                    Case 160
                        a(i) = 133                  'à
                    Case 161
                        a(i) = 160                  'á
                    Case 173
                        a(i) = 161                  'í
                    Case 137
                        a(i) = 144                  'É
                    Case 178, 179
                        a(i) = 149                  'ó
                    Case 185
                        a(i) = 151                  'ù
                    Case 186
                        a(i) = 163                  'ú
                End Select
            Next
        End If

        ' In stdTextMode, the B24 buffer is rebuilt as exactly 20 bytes. Non-zero bytes are packed
        ' to the front, the rest is cut off and any gap from ccunt to 19 is filled with spaces.
        ' Example: "Kä" gives 75, 0, 132 after the table; packing makes that 75, 132, followed by
        ' 18 spaces.
        If DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B24 Then
            If stdTextMode Then
                Dim zl2_1() As Byte = a
                ' ReDim Preserve allocates a new 101-byte array, so a itself stays unchanged and
                ' can still be read as the source.
                ReDim Preserve zl2_1(100)
                Dim ccunt = 0
                'auf 100 Zeichen vergrößern
                'nur die verwendeten Zeichen reinschreiben
                For i As Integer = 0 To a.Length - 1
                    If a(i) > 0 Then
                        zl2_1(ccunt) = a(i)
                        ccunt += 1
                    End If
                Next
                'auf 20 Zeichen beschränken.
                ReDim Preserve zl2_1(19)


                If ccunt < 20 Then
                    For i As Integer = ccunt To 19
                        zl2_1(i) = System.Text.Encoding.UTF8.GetBytes(" ")(0)
                    Next

                End If
                a = zl2_1
                Ende = a.Length
            End If
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110China Then
            If stdTextMode Then
                ' Same packing as the B24 branch. Here the padding is done by turning every zero
                ' left among the 20 bytes into a space (32).
                Dim DM110_BUflex = a
                ReDim Preserve DM110_BUflex(100)
                Dim gruz = 0
                'auf 100 Zeichen vergrößern
                'nur die verwendeten Zeichen reinschreiben
                For i As Integer = 0 To a.Length - 1
                    If a(i) > 0 Then
                        DM110_BUflex(gruz) = a(i)
                        gruz += 1
                    End If
                Next
                'auf 20 Zeichen beschränken.
                ReDim Preserve DM110_BUflex(19)

                For i As Integer = 0 To 19
                    If DM110_BUflex(i) = 0 Then
                        DM110_BUflex(i) = 32
                    End If
                Next
                a = DM110_BUflex
                Ende = a.Length
            End If
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then
            ' zl2 starts as Nothing. ReDim Preserve turns it into 101 zero bytes, and the non-zero
            ' bytes of a are packed into it.
            ReDim Preserve zl2(100)
            'auf 100 Zeichen vergrößern
            'nur die verwendeten Zeichen reinschreiben
            Dim ccunt = 0
            For i As Integer = 0 To a.Length - 1
                If a(i) > 0 Then
                    zl2(ccunt) = a(i)
                    ccunt += 1
                End If
            Next
            ' The array is cut just before the first zero, which ends the packed data; setting i
            ' to 200 stops the loop. If nothing was packed, the cut leaves an empty array. If all
            ' 101 bytes are non-zero, no cut happens.
            For i As Integer = 0 To 100
                If zl2(i) = 0 Then
                    ReDim Preserve zl2(i - 1)
                    i = 200
                End If
            Next
            a = zl2
            Ende = a.Length
        End If

        'Schreiben
        Try
            ' Only the first Ende bytes are written. A write failure, such as the 1000 ms write
            ' timeout, is logged and the wait below still runs.
            objSer.Write(a, 0, Ende)
        Catch ex As Exception
            Log.Write(logPath, "Kassendisplay - Schreiben auf " & objSer.PortName & " fehlgeschlagen - Reason:" & vbNewLine & ex.Message, FileMode.Append)
        End Try

        If count = 0 Then
        End If

        ' Only the listed types sleep after writing, which gives the display time to process the
        ' bytes. All other types return right after the write.
        If DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840 Or
           DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_SER Or
           DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B10 Or
           DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_UD10 Or
           DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B24 Or
           DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D10 Or
           DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_U10 Or
           DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D24 Or
            DisplayTyp = SerialPortClient.KassenDisplayConfig.CD5220 Or
            DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110 Or
            DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110China Then
            ' Blocks the calling thread for WaitIntervalMilliseconds, which is 100 by default.
            Warte(WaitIntervalMilliseconds)
        End If
    End Sub

    ''' <summary>
    ''' Display löschen
    ''' </summary>
    Public Sub Löschen()

        Dim zl As String

        ' As in Schreibe, NODISPLAY does nothing, and a port that cannot be opened ends the call
        ' after logging.
        If DisplayTyp = SerialPortClient.KassenDisplayConfig.NODISPLAY Then Return

        If OpenConnection() = False Then Return

        zl = ""
        ' For ANSI, three escape sequences are chained into one string. Schreibe leaves it
        ' unchanged apart from the UTF-8 encoding.
        If DisplayTyp = SerialPortClient.KassenDisplayConfig.ANSI Then
            'Zeichnen auf dem unteren Display
            zl = Chr(27) & "%0"
            'Lines auf dem unteren Display auf 2
            zl = zl & Chr(27) & ";"
            'Display löschen
            zl = zl & Chr(27) & "W"
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_UD10 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D24 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_D10 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_U10 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_SER Then
            zl = "" & Chr(12)
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.CD5220 Then
            zl = Chr(12)
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8034 Then
            'Display löschen
            zl = Chr(12)
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8035_002 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.BCD_2000 Then

            zl = Chr(12)

        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.JD8036 Then
            ' JD8036, B10 and B24 get an empty string, so Schreibe writes zero bytes for them. Any
            ' type not listed here also keeps the empty string.
            zl = ""
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B10 Then
            zl = ""
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.DSP840_B24 Then
            zl = ""
        ElseIf DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110 Or DisplayTyp = SerialPortClient.KassenDisplayConfig.EPSON_DM110China Then
            zl = Chr(12)
        End If

        ' Nothing passed for the Boolean gives False, so no 20-character padding is applied to the
        ' clear sequence.
        Schreibe(zl, Nothing, 100)
    End Sub

    ''' <summary>
    ''' Schließen der COM- Verbindung
    ''' </summary>
    Public Sub closeConnection()
        Try
            ' Safe to call when the port is already closed; a second call does nothing.
            If objSer IsNot Nothing Then
                If objSer.IsOpen = True Then objSer.Close()
            End If
        Catch ex As Exception
            Log.Write(logPath, "Kassendisplay - Schließen von " & objSer.PortName & " fehlgeschlagen - Reason:" & vbNewLine & ex.Message, FileMode.Append)
        End Try
    End Sub

    ''' <summary>
    ''' Warten
    ''' </summary>
    ''' <param name="Milliseconds"></param>
    Private Sub Warte(Milliseconds As Integer)
        ' Thread.Sleep blocks the caller. If this runs on the UI thread, the interface freezes for
        ' the whole interval.
        System.Threading.Thread.Sleep(Milliseconds)
    End Sub

    ''' <summary>
    ''' String umkodieren: WinAnsi Dos 850
    ''' </summary>
    ''' <param name="Zeile"></param>
    ''' <returns></returns>
    Private Function WinToDos(Zeile As String) As String
        ' Maps Windows ANSI umlauts, ß, the degree sign and superscript 2 and 3 to their DOS code
        ' page 850 codes. Asc reads each character's code in the system ANSI code page.
        Dim i As Integer
        Dim neuZeile As String

        neuZeile = Zeile
        ' Each replacement swaps one character for one, so the length and the positions already
        ' visited stay valid. Example: "Müller" with ü at Asc 252 becomes Chr(129) at position 2.
        For i = 1 To Len(neuZeile)
            Select Case Asc(Mid(neuZeile, i, 1))
                'Ü
                Case 220 : neuZeile = Left(neuZeile, i - 1) & Chr(154) & Mid(neuZeile, i + 1) '154 im Originalzeichensatz oder 244 im Standard-Zeichensatz
                    'Ö
                Case 214 : neuZeile = Left(neuZeile, i - 1) & Chr(153) & Mid(neuZeile, i + 1)
                    'Ä
                Case 196 : neuZeile = Left(neuZeile, i - 1) & Chr(142) & Mid(neuZeile, i + 1)
                    'ü
                Case 252 : neuZeile = Left(neuZeile, i - 1) & Chr(129) & Mid(neuZeile, i + 1)
                    'ö
                Case 246 : neuZeile = Left(neuZeile, i - 1) & Chr(148) & Mid(neuZeile, i + 1)
                    'ä
                Case 228 : neuZeile = Left(neuZeile, i - 1) & Chr(132) & Mid(neuZeile, i + 1)
                    'ß
                Case 223 : neuZeile = Left(neuZeile, i - 1) & Chr(225) & Mid(neuZeile, i + 1)
                    '°
                Case 176 : neuZeile = Left(neuZeile, i - 1) & Chr(248) & Mid(neuZeile, i + 1)
                    '³
                Case 179 : neuZeile = Left(neuZeile, i - 1) & Chr(252) & Mid(neuZeile, i + 1)
                    '²
                Case 178 : neuZeile = Left(neuZeile, i - 1) & Chr(253) & Mid(neuZeile, i + 1)
            End Select
        Next i
        ' Characters without a matching code are returned unchanged.
        Return neuZeile
    End Function

End Class
