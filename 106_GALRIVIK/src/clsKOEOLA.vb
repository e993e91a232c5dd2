' Queries the availability of one article from a supplier over FTP and writes the answer back onto
' the article. KOE_OLA builds one fixed-width request line with BWA_DatenSchreiben_OLA and writes
' it to a file in the OLA subfolder of the order-data path. It uploads that file through
' LibrasFTPDLL, then polls the receive folder for a .out reply. From fixed positions in that reply
' it reads the report number, the deliverable quantity and a date; getKOEMeldetext maps the report
' number to text.
Imports LibrasFTPDLL
Public Class clsKOEOLA
    Dim objUtil As New clsUtils
    ''' <summary>
    ''' The article is updated only when a reply arrives; missing credentials, no identifier, a
    ''' failed upload or no reply within the polling window leave it unchanged.
    ''' </summary>
    Sub KOE_OLA(ByRef artikel As clsBaseArtikel)
        Dim intError As Integer
        Dim strData As String = ""
        Dim strPath As String = ObjectHandler.Grunddaten.SettingsOrder.PfadBestelldaten + "OLA\"
        Dim strAUSData As String = ""
        Dim objKoeZugang As clsKOEZugang = ObjectHandler.Grunddaten.KOEZugang
        Dim strFilename As String = "OLA_Koe_" & objUtil.getDateStringForFilename(True, False, False) & ".dat"
        Dim strAUSFilename As String = strFilename.Replace(".dat", ".out")

        Dim objLibras As LibrasFTPDLL.LibrasFTPDLL

        If Not System.IO.Directory.Exists(strPath) Then System.IO.Directory.CreateDirectory(strPath)

        ' Emptying the folder first means the later search for a ".out" file can only find a reply
        ' to this request. This runs even when the credentials are missing.
        For Each strObsoleteFiles As String In System.IO.Directory.GetFiles(strPath)
            System.IO.File.Delete(strObsoleteFiles)
        Next

        If objKoeZugang.FTPPassword = "" Or objKoeZugang.FTPUser = "" Then
            objUtil.showMessageOK("Sie haben keine FTP-Zugangsdaten für Könemann eingetragen. Bitte tragen Sie die Zugangsdaten ein und versuchen Sie es erneut.", "Fehler")
        Else
            strData = Me.BWA_DatenSchreiben_OLA(artikel)
            ' An empty string means the article has neither EAN nor ISBN, so nothing is written,
            ' uploaded or parsed.
            If strData <> "" Then
                objUtil.FileWriteLine(strPath, strFilename, strData, IO.FileMode.CreateNew)
                If IO.File.Exists(strPath & strFilename) Then
                    objLibras = New LibrasFTPDLL.LibrasFTPDLL
                    objLibras.Password(objKoeZugang.FTPPassword)
                    objLibras.Username(objKoeZugang.FTPUser)
                    objLibras.Hostname(objKoeZugang.FTPURL & "/" & objKoeZugang.FTPSendFolder)

                    intError = objLibras.ftpUpload(strPath & strFilename, False, False, False)
                    ' ftpUpload signals success with -1; any other value ends the method before
                    ' polling.
                    If intError <> -1 Then
                        objUtil.showMessageOK("Fehler beim Verbinden mit dem Könemann FTP Server. Eventuell stimmen die Zugangsdaten oder Pfade nicht?", "Fehler")
                        Exit Sub
                    Else
                        IO.File.Delete(strPath & strFilename)
                        'Nun schauen wir im Empfangsordner nach ob es Daten für uns gibt- 6 Versuche im .5 Sekundenabstand

                        objLibras.Hostname(objKoeZugang.FTPURL & "/" & objKoeZugang.FTPReceiveFolder)
                        ' Waits 300 ms, then tries up to six downloads with 500 ms after each
                        ' miss, so a missing reply gives up after about 3.3 seconds.
                        System.Threading.Thread.Sleep(300)
                        For counter As Integer = 0 To 5
                            objLibras.ftpDownload(strPath, strAUSFilename, False, True, False, True)
                            For Each strAUSFile As String In System.IO.Directory.GetFiles(strPath)
                                ' Matches by substring rather than by the exact reply name, which
                                ' relies on the folder having been emptied beforehand.
                                If strAUSFile.Contains(".out") Then
                                    strAUSData = objUtil.FileToString(strAUSFile)
                                    System.IO.File.Delete(strAUSFile)
                                    Exit For
                                End If
                            Next
                            If strAUSData <> "" Then
                                Exit For
                            Else
                                System.Threading.Thread.Sleep(500)
                            End If
                        Next

                    End If
                End If
            End If

            'Meldenummer lesen
            If strAUSData <> "" Then
                'Wir lesen alle relevanten Daten aus dem Antwort-Beleg
                artikel.Meldenummer = Trim(Mid(strAUSData, 64, 3))
                Try
                    ' Mid is 1-based, so characters 76 to 79 are read; "0012" becomes "12", while
                    ' blank or non-numeric text, including a reply too short to reach these
                    ' positions, makes CInt throw, and the quantity becomes "0".
                    artikel.MengeLieferbar = CStr(CInt(Trim(Mid(strAUSData, 76, 4))))
                Catch ex As Exception
                    artikel.MengeLieferbar = CStr(0)
                End Try

                ' A blank report number (characters 64 to 66) marks the article deliverable;
                ' otherwise Lieferbar keeps its earlier value.
                If artikel.Meldenummer <> "" Then
                    'Meldetext bestimmen:
                    artikel.MeldeText = artikel.Meldenummer & " - " & getKOEMeldetext(artikel)
                Else
                    'Meldenummer nicht gefunden - Lieferbarkeit in Ordnung:
                    artikel.Lieferbar = True
                End If
                'Datum der voraussichtlichen Bereitstellung einlesen und in Lieferbarkeitsdatum speichern
                artikel.Lieferbarkeitsdatum = Trim(Mid(strAUSData, 68, 8))
            End If
            objLibras = Nothing 'Kamikatze .... Sprengt den Libras Zugriff aus dem Speicher
        End If

    End Sub

    ''' <summary>
    ''' Builds the request as one line of fixed-width fields in a set order. PadRight only pads and
    ''' never cuts, so a number longer than 10 characters shifts every later field.
    ''' </summary>
    Private Function BWA_DatenSchreiben_OLA(ByVal artikel As clsBaseArtikel) As String
        Dim strData As String = ""
        Dim objEAN As New clsEAN

        'Kopfdatensatz
        strData = strData & "B101" 'Satzkennung
        strData = strData & Trim(ObjectHandler.Grunddaten.KOEZugang.propVerkehrsnummer).PadRight(10) 'fortlaufende Beleg-Nr (Verkehrs-Nr)
        strData = strData & "VD" 'Identifikationscode
        strData = strData & ObjectHandler.Grunddaten.KOEZugang.VerkehrsnummerVonKOE.PadRight(10) 'Kundenkonto-Nr
        strData = strData & "VD" 'Identifikationscode
        ' Month and day are zero-padded, so month 3 and day 5 become "03" and "05", giving
        ' yyyyMMdd.
        strData = strData & DateTime.Now.Year.ToString & Format(DateTime.Now.Month, "00") & Format(DateTime.Now.Day, "00") 'Wertstellungsdatum
        strData = strData & "0000010001" 'Länge Angabe der nachfolgenden Satzlänge

        ' A non-empty EAN takes precedence, and the ISBN is only considered when the EAN is empty.
        If artikel.EAN <> "" Then
            objEAN.Value = artikel.EAN
            If objEAN.IsEAN Then
                strData = strData & artikel.EAN.PadRight(13)
                strData = strData & "EN"
            End If
        ElseIf artikel.ISBN <> "" Then
            objEAN.Value = artikel.ISBN
            If objEAN.IsISBN Then
                strData = strData & artikel.ISBN.PadRight(13)
                strData = strData & "IS"
            End If
        Else
            Return ""
        End If

        ' PadLeft turns "100" into "0100".
        strData = strData & "100".PadLeft(4, "0"c) 'Bestellmenge und Bestellmengeneinheit
        strData = strData & "ST" 'Qualifier für Bestellmenge

        'Schlüsselzeile
        strData = strData & "*1045N"
        strData = strData & "*9311KOEOLA"
        strData = strData & "*9999" 'Satzende

        Return strData
    End Function

    ''' <summary>
    ''' Returns the text for the report number, or an empty string when the number is blank, is not
    ''' an integer, or the Meldenummern lookup throws; "012", for example, is looked up as 12.
    ''' </summary>
    Public Function getKOEMeldetext(ByVal artikel As clsBaseArtikel) As String
        If artikel.Meldenummer = "" Then Return ""
        Dim intMeldenummer As Integer
        Dim strMeldeText As String

        Try
            intMeldenummer = CInt(artikel.Meldenummer)
            Try
                strMeldeText = ObjectHandler.Meldenummern.KOE(intMeldenummer)
                Return strMeldeText
            Catch ex As Exception
                Return ""
            End Try
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class
