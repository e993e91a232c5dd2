' Pushes stock data to remote services: one routine uploads image files from the data folder's
' "Bilder" directory over FTP, and another builds a text list of articles with their stock and
' posts it to a stock webservice. Image uploads are throttled by a stored timestamp setting to at
' most one run per 24 hours. A full upload is forced after 30 days or on request; otherwise files
' whose names already appear in the server listing are skipped. The stock export selects articles
' with an ISBN, formats one "ISBN|own number|stock" line per article, Base64-encodes the text and
' posts it as a form field. It reads the JSON reply into StockResult, and both routines show
' progress in a FortschrittAnzeige window.
Imports Quatero.Basis
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank

Public Class Base4BitLagerService

    ''' <summary>
    ''' Returns True when image export is switched off, when the 24-hour throttle skips the run, or
    ''' when the run finishes. It returns False only if an exception reaches the outer Catch,
    ''' because failures of single files are swallowed inside the loop.
    ''' </summary>
    Public Overloads Function BestandExport_BilderHochladen(Optional AllesHochladen As Boolean = False) As Boolean
        If GlobalVar.Artikel_BestandExport_BilderExportieren Then
            Try
                ' Prüfen, ob die Bilder bereits hochgeladen wurden
                Dim Liste As List(Of String) = Nothing
                ' With no stored value the default is 1 Jan 1900, which is more than 30 days ago,
                ' so the first run ever is a full upload.
                Dim LastUpload As Date = UtilDate.NZ(VorgabeStr.GetVorgabewert("Artikel_BestandExport_LastBilderUpload", New Date(1900, 1, 1).ToString), CDate(New Date(1900, 1, 1).ToString))

                ' Max. 30 Tage
                If (Now - LastUpload).TotalDays >= 30 Then
                    ' For example, a last upload 31 days ago forces a full run, so no server
                    ' listing is fetched and every local file is sent again.
                    AllesHochladen = True
                End If

                If AllesHochladen Then
                    ' Resetting the date makes the 24-hour check below pass, so a requested full
                    ' upload is never held back by the throttle.
                    LastUpload = New Date(1900, 1, 1)
                End If

                ' For example, with the last upload 10 hours ago and no forced run, nothing
                ' happens, the stored timestamp stays unchanged and True is returned.
                If (Now - LastUpload).TotalHours >= 24 Then

                    ' Dateien via FTP hochladen
                    Dim pForm As New FortschrittAnzeige("Bilder werden hochgeladen", False)
                    Dim _bilderPfad As String = System.IO.Path.Combine(GlobalVar.Datenpfad, "Bilder")
                    ' Only files directly in the folder are taken, not subfolders. A missing
                    ' folder throws here, which the outer Catch logs before returning False.
                    Dim _filesToUpload As List(Of String) = System.IO.Directory.GetFiles(_bilderPfad).ToList
                    If Not _filesToUpload Is Nothing AndAlso _filesToUpload.Count > 0 Then
                        pForm.MaxValue = _filesToUpload.Count
                        pForm.Show()

                        Dim ftp As New LibrasFTPDLL.LibrasFTPDLL
                        ftp.Hostname(ftp.getHostRoot(GlobalVar.Artikel_BestandExport_Server) & "/" & GlobalVar.Artikel_BestandExport_BilderPfad)
                        ftp.Username(GlobalVar.Artikel_BestandExport_Benutzername)
                        ftp.Password(GlobalVar.Artikel_BestandExport_Passwort)

                        If Not AllesHochladen Then
                            ' The listing is only fetched in incremental mode; in a full run Liste
                            ' stays Nothing, so the Else branch below uploads each file.
                            Liste = ftp.Verzeichnisliste()
                        End If

                        For i As Integer = 0 To _filesToUpload.Count - 1
                            pForm.setAktText(_filesToUpload(i))
                            ' The counter starts at 0, so the bar ends at Count - 1 of MaxValue.
                            pForm.CurrentValue = i
                            Try
                                ' Files are compared by name only, so a changed file whose name
                                ' already exists on the server is not sent again in incremental
                                ' mode. An empty listing means every file is uploaded.
                                If Not Liste Is Nothing AndAlso Liste.Count > 0 Then
                                    If Liste.Contains(System.IO.Path.GetFileName(_filesToUpload(i))) = False Then
                                        ftp.ftpUpload(_filesToUpload(i))
                                    End If
                                Else
                                    ftp.ftpUpload(_filesToUpload(i))
                                End If
                            Catch ex As Exception

                            End Try
                        Next
                    End If

                    ' The window is closed in its own Try because it may never have been shown
                    ' when the folder is empty. The timestamp below is saved even when no files
                    ' were found or some uploads failed.
                    Try
                        pForm.Close()
                    Catch ex As Exception
                    End Try

                    ' Neuen Speicherpunkt merken
                    VorgabeStr.SaveVorgabewert("Artikel_BestandExport_LastBilderUpload", Now.ToString)
                End If
            Catch ex As Exception
                Logging.Anlegen("Fehler beim Hochladen der Bilddateien auf den FTP - Bestandsdatenexport", 26)
                Logging.Warn(26, ex)
                Return False
            End Try
        End If
        Return True
    End Function

    Public Function UploadUrladung() As Boolean
        ' The licence check is skipped while a debugger is attached.
        If Not GlobalVar.LiBraSRegistierung.Webservice_Bestandsanzeige And Not Diagnostics.Debugger.IsAttached Then
            clsPushNotification.showPushInfo("Dieses Modul wurde nicht erworben. Export wird abgebrochen.")
            Return False
        End If

        Dim pForm As New FortschrittAnzeige("Bestandsdatenexport an Webservice ", False)
        pForm.MaxValue = 3
        pForm.CurrentValue = 1
        pForm.setAktText("Daten werden geladen")
        pForm.Show()

        ' This setting decides whether articles with zero stock are included in the export.
        Dim bExportAllArtikel As Boolean = VorgabeBool.GetVorgabewert("Artikel_BestandExport_ExportAlleArtike")

        Dim KundenNR As String = GlobalVar.LiBraSRegistierung.Nummer
        Dim VKN As String = VorgabeStr.GetVorgabewert("Artikel_BestandExport_dordeRelWebserviceVKN", "")
        Dim FilialID As Integer = VorgabeInt.GetVorgabewert("Artikel_BestandExport_dordeRelWebservice_BratavanFilialID", 0)

        ' Without a VKN the export stops with False and writes no log entry.
        If UtilString.IsStringLeer(VKN) Then
            pForm.Close()
            Return False
        End If

        ' In debug or no-live-data mode, fixed test values replace the VKN and customer number;
        ' the number 0 becomes the string "0".
        If Debugger.IsAttached Or GlobalVar.Modus_KeineLiveDaten Then
            VKN = "999999999"
            KundenNR = 0
        End If

        ' Jetzt das Script bauen für alle anzuzeigenden Artikel
        Dim sQuery As String = "SELECT ISNULL(ISBN,'') as ISBN, isnull(EigeneArtikelNummer,'') as EigeneArtikelNummer, isnull(Bestand,0) as Bestand FROM Artikel WHERE isnull(ISBN,'') <> '' "
        ' Negative stock is never exported. Rows with a NULL Bestand fail both comparisons in SQL
        ' and are dropped, even though the SELECT would map NULL to 0.
        If bExportAllArtikel Then
            sQuery += " AND Bestand >= 0"
        Else
            sQuery += " AND Bestand > 0"
        End If

        Dim dt As DataTable = Nothing
        ' The custom filter is appended verbatim as an extra SQL condition. If that query throws,
        ' a notice is shown and the unfiltered query runs instead.
        If UtilString.IsStringLeer(GlobalVar.Artikel_BestandExport_CustomFilter) = False Then
            Try
                dt = SQLConnect.GetData(sQuery & " AND " & GlobalVar.Artikel_BestandExport_CustomFilter)
            Catch ex As Exception
                clsPushNotification.showPushInfo("Bestandsexport - CustomFilter fehlerhaft!")
                dt = SQLConnect.GetData(sQuery)
            End Try

        Else
            dt = SQLConnect.GetData(sQuery)
        End If

        Dim sContent As String = ""

        pForm.setAktText("Daten werden Formatiert")
        pForm.CurrentValue = 1

        ' CRLF separates the records, so any row whose ISBN or own number contains a line break is
        ' left out. For example, ISBN "12345", own number "A1" and Bestand 5 become the line
        ' "12345|A1|5".
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim ISBN As String = UtilString.NZ(dt.Rows(i).Item("ISBN"), "")
            If Not ISBN.Contains(vbCr) And Not ISBN.Contains(vbLf) And Not ISBN.Contains(vbCrLf) Then
                Dim EAN As String = UtilString.NZ(dt.Rows(i).Item("EigeneArtikelNummer"), "")
                If Not EAN.Contains(vbCr) And Not EAN.Contains(vbLf) And Not EAN.Contains(vbCrLf) Then
                    sContent &= dt.Rows(i).Item("ISBN").ToString.Trim & "|" & dt.Rows(i).Item("EigeneArtikelNummer").ToString.Trim & "|" & dt.Rows(i).Item("Bestand") & vbCrLf
                End If
            End If
        Next

        ' The text is encoded to UTF-8 bytes before Base64, so any non-ASCII characters are kept.
        Dim sBase64 As String = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(sContent))

        pForm.setAktText("Daten werden an den Webservice übermittelt. Einen Moment bitte...")
        pForm.CurrentValue = 2
        pForm.Update()

        ' kundenID : Kundennummer
        ' kundenVKN : Verkaufsnummer
        ' BratavanFilialId : Nummer der Filiale im Bratavan-System

        Try
            Dim request As Net.WebRequest

            'create a new request for a particular URI. 
            ' Attention: write the https protocol!
            request = Net.WebRequest.Create("https://lager.example/portal/Webservice/StockService/UrladungStock?")

            ' Timeout auf 5 min erhöhen, weil Server manchmal Antwortzeiten von über 1 min haben.
            '----------------------------------
            request.Timeout = 300000

            'define it´s method
            request.Method = "POST"

            ' This sends the Windows credentials of the current user.
            request.Credentials = Net.CredentialCache.DefaultCredentials

            ' Content festlegen
            request.ContentType = "application/x-www-form-urlencoded"

            'Build the data that is going to be sent through the Request 
            '----------------------------------

            ' set the POST Params ( webservice params) including the $_POST[appkey] which will be sent to the server
            Dim myData As String = "appkey=APPKEY_PLACEHOLDER&kundenID=" & KundenNR & "&kundenVKN=" & VKN & "&BratavanFilialId=" & FilialID & "&Content=" & sBase64

            'convert the string into a byte-stream
            Dim PostArray() As Byte = System.Text.Encoding.UTF8.GetBytes(myData)

            ' ContentLength must be the UTF-8 byte count of the body, which can exceed its
            ' character count.
            request.ContentLength = PostArray.Length

            'Sending the Request

            'create the outStream
            Dim outStream As IO.Stream = request.GetRequestStream()

            'using the write field of the stream to post the data
            outStream.Write(PostArray, 0, PostArray.Length)

            'close the connection
            outStream.Close()

            'create an HttpWebResponse in order to accept the response from the Server
            Dim response As Net.HttpWebResponse = request.GetResponse()

            'and an inStream in order to read the streamed data
            Dim inStream As IO.Stream = response.GetResponseStream()
            Dim responseReader As New IO.StreamReader(inStream)

            ' finally read the response
            Dim responseAsString As String = responseReader.ReadToEnd()

            ' release all the streams
            responseReader.Close()
            inStream.Close()
            response.Close()

            pForm.CurrentValue = 1
            Try
                ' Parse JSON into object
                Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer
                ' The serializer fills OK and Message through the parameterless constructor and
                ' the setters, and absent fields keep False and "". For example, {"OK":true}
                ' returns True. A literal null reply makes resp.OK throw, and that case is logged
                ' as a parse error.
                Dim resp As StockResult = serializer.Deserialize(Of StockResult)(responseAsString)

                If Not resp.OK Then
                    Logging.Anlegen("Fehler auf dem Server - " & resp.Message, 26)
                End If
                pForm.Close()
                Return resp.OK
            Catch ex As Exception
                Logging.Anlegen("Fehler beim Parsen der Rückmeldung", 26)
                Logging.Exception(26, ex)
                pForm.Close()
                Return False
            End Try

        Catch ex As Exception
            ' This catches connection failures, the 5-minute timeout and HTTP error status codes,
            ' which GetResponse raises as WebException.
            Logging.Anlegen("Fehler beim Übertragen der Daten an den Server", 26)
            Logging.Exception(26, ex)
            pForm.Close()
            Return False
        End Try


    End Function

End Class

''' <summary>
''' Holds the webservice reply. The defaults of False and "" mean that a reply without an OK field
''' counts as a failure.
''' </summary>
Public Class StockResult
    Private m_OK As Boolean = False
    Public Property OK As Boolean
        Get
            Return m_OK
        End Get
        Set(value As Boolean)
            m_OK = value
        End Set
    End Property

    Private m_Message As String = ""
    Public Property Message As String
        Get
            Return m_Message
        End Get
        Set(value As String)
            m_Message = value
        End Set
    End Property

    ''' <summary>
    ''' Sets both values through the properties.
    ''' </summary>
    Public Sub New(OK As Boolean, Message As String)
        Me.OK = OK
        Me.Message = Message
    End Sub
    ''' <summary>
    ''' The JSON serializer needs this constructor to create the object before it sets the
    ''' properties.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
