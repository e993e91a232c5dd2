''' <summary>
''' Gets stock data for an article from a late-bound COM stock server whose ProgID comes from the
''' settings. OpenConnection creates the server and records whether its init succeeded. Every later
''' fetch depends on that flag, so it must be called first. getLagerdatenFromComServer runs the
''' fetch either on the calling thread or on a worker thread with a timeout. The fetch passes ISBN
''' and EAN to getLagerdaten and parses the XML answer by child position. It fills the stock string
''' and branch stock, and dispatches the optional nodes 5 to 8 by element name to the helper
''' methods. writeLog appends diagnostics to a text file when the settings allow it.
''' </summary>
Public Class clsComLagerServer
    ''' <summary>
    ''' Set only by OpenConnection. While it is False, getLagerdatenFromCOMServerThreaded skips the
    ''' server call.
    ''' </summary>
    Private connectionActive As Boolean
    ''' <summary>
    ''' Declared as Object, so calls such as init and getLagerdaten are resolved at run time by late
    ''' binding.
    ''' </summary>
    Private comserver As Object
    Private objGrunddaten As clsAllgemein
    Private XMLser As New clsXML
    Private objutil As clsUtils = New clsUtils()
    Private objStrings As clsString = New clsString

    Private Delegate Sub Delegate_getLagerDaten(ByRef artikel As clsBaseArtikel, ByRef VerarbeitungAktiv As Boolean)

    Public Sub New(ByVal Grunddaten As clsAllgemein)
        objGrunddaten = Grunddaten
    End Sub

    Public Sub updateSettings(ByVal Grunddaten As clsAllgemein)
        ' Only replaces the settings. A changed server name takes effect after the next
        ' OpenConnection.
        objGrunddaten = Grunddaten
    End Sub

    Public Sub OpenConnection()
        If objGrunddaten.UserComLagerServer Then
            If objGrunddaten.NameComLagerServer <> "" Then
                Try
                    ' CreateObject throws if the ProgID is not registered, which leads to the
                    ' Catch below.
                    comserver = CreateObject(objGrunddaten.NameComLagerServer)
                    If comserver Is Nothing Then
                        connectionActive = False
                        Exit Sub
                    End If
                    ' The connection counts as active only if the server's init returns True.
                    If comserver.init = True Then
                        connectionActive = True
                    Else
                        connectionActive = False
                    End If
                Catch ex As Exception
                    connectionActive = False
                    objutil.showMessageOK("Es konnte keine Verbindung mit dem Com-Lagerserver erstellt werden. Es wurde kein Name für den Comserver hinterlegt.", "Verbindungsfehler")
                    writeLog(ex.Message)
                End Try
            Else
                connectionActive = False
                objutil.showMessageOK("Es konnte keine Verbindung mit dem Com-Lagerserver erstellt werden. Es wurde kein Name für den Comserver hinterlegt.", "Verbindungsfehler")
            End If
        Else
            connectionActive = False
        End If
    End Sub


    Public Sub getLagerdatenFromComServer(ByRef artikel As clsBaseArtikel, Optional ByVal isOnDetailLoad As Boolean = False)
        ' Runs when called from a detail load, or when the settings do not restrict stock lookups
        ' to detail loads.
        If isOnDetailLoad = True Or Grunddaten.Allgemein.LagerAbgleichOnlyOnDetail = False Then

            If Grunddaten.Allgemein.LagerServerNonThreaded Then
                ' Runs inline on the caller's thread with no timeout. The passed False only fills
                ' the ByRef parameter.
                getLagerdatenFromCOMServerThreaded(artikel, False)
            Else
                ' Changes the calling thread's culture, and the change remains after this method
                ' returns.
                System.Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.CreateSpecificCulture("en-US")

                Dim Worker As System.Threading.Thread
                Dim VerarbeitungAktiv As Boolean = True
                Const WorkerTimeOut As Integer = 5000
                Dim artikelBuffer As clsBaseArtikel

                ' The worker fills a clone, and the caller's reference is replaced only if the
                ' fetch succeeded. A worker that times out therefore never writes into the
                ' caller's object.
                artikelBuffer = artikel.Clone

                ' The lambda captures artikelBuffer and VerarbeitungAktiv, so when the worker
                ' clears the flag, the polling loop below sees it.
                Worker = New System.Threading.Thread(Sub() getLagerdatenFromCOMServerThreaded(artikelBuffer, VerarbeitungAktiv))
                Worker.Start()

                'Verarbeitung aktiv = false -> Thread fertig = kein Timeout
                'Verarbeitung aktiv = true -> Thread arbeitet = warten bis Timeout oder VerarbeitungAktiv=false ist
                Dim countdown As Integer = 0

                ' Each busy pass sleeps 10 ms and adds 11 (10 plus the 1 below). The count first
                ' passes 5000 after 455 passes, about 4.5 s of sleeping.
                While True

                    ' When the worker finishes without a successful fetch, the caller keeps its
                    ' own object unchanged.
                    If VerarbeitungAktiv = False Then
                        'Abwarten bis Lagerserver gecheckt wurde.

                        If artikelBuffer.LagerServerAbgerufen = True Then
                            'artikel neu übergeben falls LServer geladen wurde = LServer gecheckt
                            artikel = artikelBuffer
                        End If
                        'Wenn Lserver nicht gecheckt werden kann dann bleiben die Daten auch null. Keine sorge
                        Exit While
                    Else
                        System.Threading.Thread.Sleep(10)
                        countdown += 10
                    End If

                    countdown = countdown + 1

                    'Maximal 5 Sekunden abarbeiten
                    If countdown > WorkerTimeOut Then GoTo weiter

                End While

weiter:
                ' Reached both on normal exit and on timeout. It also triggers when the worker
                ' finished quickly without fetching, such as with no active connection. Abort is
                ' then called on a thread that has already ended.
                If artikelBuffer.LagerServerAbgerufen = False Then
                    Try
                        LogDB.LogEintrag(LOGMODUL.ALL, "Lagerserver Thread: Keine Daten abgerufen")
                        ' The original article is named in the log, by ISBN if that is non-empty
                        ' and otherwise by EAN.
                        writeLog("Keine Rückmeldung vom LagerServer bei ISBN " & IIf(artikel.ISBN = "", artikel.EAN, artikel.ISBN) & ". Abruf abgebrochen.")

                        ' Exceptions from Abort are logged, not passed to the caller.
                        Worker.Abort()
                    Catch ex As Exception
                        LogDB.LogEintrag(LOGMODUL.ALL, "Lagerserver Thread: Thread Abort fehlgeschlagen - " & ex.Message)
                    End Try
                End If
            End If

        End If
    End Sub

    Public Sub getLagerdatenFromCOMServerThreaded(ByRef artikel As clsBaseArtikel, ByRef VerarbeitungAktiv As Boolean)
        Dim Ean As String
        Dim Isbn As String
        Dim ergebnissatz As String = ""
        Dim xmlDoc As New Xml.XmlDocument
        Dim strQuelleWarengruppe As String
        Dim strWarengruppe As String

        strQuelleWarengruppe = ""
        strWarengruppe = ""

        ' Nothing is normalised to an empty string on the article itself, so the Replace calls
        ' below cannot fail on Nothing.
        If artikel.ISBN Is Nothing Then artikel.ISBN = ""
        If artikel.EAN Is Nothing Then artikel.EAN = ""

        ' Hyphens are stripped; for example, 978-3-16-148410-0 becomes 9783161484100.
        Isbn = artikel.ISBN.Replace("-", "")
        Ean = artikel.EAN.Replace("-", "")

        ' Also skipped when the article was already fetched. VerarbeitungAktiv is still cleared at
        ' the end.
        If artikel.LagerServerAbgerufen = False AndAlso Me.connectionActive = True Then

            Try
                writeLog("Abruf " & Isbn & " start")
                ergebnissatz = Me.comserver.getLagerdaten(Isbn, Ean)

                ' Set before parsing, so a parse error still counts as fetched and the caller
                ' takes over the partly filled copy.
                artikel.LagerServerAbgerufen = True
                If ergebnissatz <> "" Then

                    writeLog(ergebnissatz)

                    ' With no resolver, the parser does not load external DTDs or entities
                    ' referenced in the answer.
                    xmlDoc.XmlResolver = Nothing
                    ' Every ampersand is escaped so raw ones in the answer still parse; an answer
                    ' that already contains &amp; reads back as the literal text &amp;.
                    xmlDoc.LoadXml(Replace(ergebnissatz, "&", "&amp;"))
                    'ChildNodes(Index: 2): Lager
                    'ChildNodes(Index: 3): Bestellt
                    'ChildNodes(Index: 4): Filialbestände
                    'ChildNodes(Index: 5): WarengruppeWWS
                    'ChildNodes(Index: 6): WGBezeichnungWWS
                    'ChildNodes(Index: 7): Preis WWS
                    'ChildNodes(Index: 8): Infos WWS
                    'Lager/Zugang/Retoure-Status
                    If xmlDoc.ChildNodes(0).ChildNodes(2).InnerXml.ToString <> "" Then
                        ' ChildNodes(0) is the document's first node, so the answer must start
                        ' with its root element and not with an XML declaration. MengeAufLager
                        ' takes the form Lager/Bestellt/-. For example, Lager 3 and Bestellt 5
                        ' give 3/5/-, and two empty nodes give -/-/-.
                        artikel.MengeAufLager = xmlDoc.ChildNodes(0).ChildNodes(2).InnerXml
                    Else
                        artikel.MengeAufLager = "-"
                    End If
                    If xmlDoc.ChildNodes(0).ChildNodes(3).InnerXml.ToString <> "" Then
                        artikel.MengeAufLager = artikel.MengeAufLager & "/" & xmlDoc.ChildNodes(0).ChildNodes(3).InnerXml & "/-"
                    Else
                        artikel.MengeAufLager = artikel.MengeAufLager & "/-/-"
                    End If


                    'Filialbestände
                    Dim strFiliale As String
                    Try

                        ' Each child of node 4 is expected to hold name, Lager and Bestellt, with
                        ' Bestellt bei optional. A missing fourth child is tolerated by the inner
                        ' Try. A missing one of the first three ends the loop through the outer
                        ' Catch, so later branches are dropped.
                        For intFiliale = 0 To xmlDoc.ChildNodes(0).ChildNodes(4).ChildNodes.Count - 1
                            strFiliale = ""
                            strFiliale = strFiliale & Trim(nz(xmlDoc.ChildNodes(0).ChildNodes(4).ChildNodes(intFiliale).ChildNodes(0).InnerXml.ToString, "unbekannte Filiale")) & ":"
                            strFiliale = strFiliale & " Lager=" & Trim(xmlDoc.ChildNodes(0).ChildNodes(4).ChildNodes(intFiliale).ChildNodes(1).InnerXml.ToString)
                            strFiliale = strFiliale & " Bestellt=" & Trim(xmlDoc.ChildNodes(0).ChildNodes(4).ChildNodes(intFiliale).ChildNodes(2).InnerXml.ToString)
                            Try
                                strFiliale = strFiliale & " Bestellt bei=" & Trim(xmlDoc.ChildNodes(0).ChildNodes(4).ChildNodes(intFiliale).ChildNodes(3).InnerXml.ToString)
                            Catch ex As Exception

                            End Try


                            ' Line breaks are removed, giving entries such as Nord: Lager=2
                            ' Bestellt=0 Bestellt bei=....
                            artikel.Filialbestände.Add(Trim(strFiliale.Replace(vbCrLf, "").Replace(vbLf, "").Replace(vbCr, "")))
                        Next
                    Catch ex As Exception
                        LogDB.LogEintrag(LOGMODUL.ALL, "Lagerserver Filialinfo: " & ex.Message)
                        writeLog(ex.Message)
                    End Try

                    ' Nodes 5 to 8 are chosen by element name, so their order among these
                    ' positions does not matter, and unknown names and BestelltBei are ignored. An
                    ' index past the end returns Nothing, so shorter answers pass the check. Each
                    ' node fails on its own.
                    For intNode As Integer = 5 To 8
                        Try
                            If xmlDoc.ChildNodes(0).ChildNodes(intNode) IsNot Nothing Then
                                If Trim(xmlDoc.ChildNodes(0).ChildNodes(intNode).InnerXml.ToString) <> "" Then

                                    Select Case xmlDoc.ChildNodes(0).ChildNodes(intNode).Name
                                        Case "WarengruppeWWS"
                                            WarengruppeEintragen(artikel, xmlDoc, intNode)
                                        Case "WGBezeichnungWWS"
                                            WarengruppenBezeichnungEintragen(artikel, xmlDoc, intNode)
                                        Case "PreisWWS" : preisEintragen(artikel, xmlDoc, intNode)
                                        Case "Zusatzinfo" : WWSInfoEintragen(artikel, xmlDoc, intNode)
                                        Case "BestelltBei"
                                    End Select
                                End If

                            End If
                        Catch ex As Exception
                            LogDB.LogEintrag(LOGMODUL.ALL, "Lagerserver Zusatz: " & ex.Message)
                            writeLog(ex.Message)
                        End Try
                    Next intNode

                End If

            Catch ex As Exception
                LogDB.LogEintrag(LOGMODUL.ALL, "Lagerserver: " & ex.Message)
                writeLog(ex.Message)
            End Try
        End If
        ' Cleared on every path, because all exceptions above are caught. This is the signal the
        ' polling loop waits for.
        VerarbeitungAktiv = False
    End Sub

    ''' <summary>
    ''' Reads the price node by position: child 0 is the gross price, child 1 the label, child 2 the
    ''' VAT type as a number. Any exception leaves the article unchanged.
    ''' </summary>
    Private Sub preisEintragen(ByRef artikel As clsBaseArtikel, ByRef xmlDoc As Xml.XmlDocument, ByVal intNode As Integer)
        Dim strBrutto As String
        Dim typMWST As TypMWSTArt
        Dim strBezeichnung As String

        Try

            strBrutto = ""
            typMWST = TypMWSTArt.NichtDefiniert
            strBezeichnung = ""

            With xmlDoc.ChildNodes(0).ChildNodes(intNode)

                'Bruttopreis
                If .ChildNodes(0) IsNot Nothing Then
                    If Trim(.ChildNodes(0).InnerXml.ToString) <> "" Then
                        Try
                            ' The decimal point is turned into a comma before CDbl, which parses
                            ' with the current thread culture. In a comma-decimal culture, 12.50
                            ' becomes 12,50 and then 12.5.
                            strBrutto = Trim(.ChildNodes(0).InnerXml.ToString.Replace(".", ","))
                            ' The number goes back to text in the same culture, so the later CDbl
                            ' reads it back to the same value.
                            strBrutto = CDbl(strBrutto).ToString
                        Catch ex As Exception
                            strBrutto = ""
                        End Try
                    End If
                End If

                'Bezeichnung
                If .ChildNodes(1) IsNot Nothing Then
                    If Trim(.ChildNodes(1).InnerXml.ToString) <> "" Then
                        Try
                            strBezeichnung = .ChildNodes(1).InnerXml.ToString
                        Catch ex As Exception
                            strBezeichnung = ""
                        End Try
                    End If
                End If

                'MWST
                If .ChildNodes(2) IsNot Nothing Then
                    If Trim(.ChildNodes(2).InnerXml.ToString) <> "" Then
                        Try
                            ' Non-numeric text falls back to NichtDefiniert.
                            typMWST = CInt(.ChildNodes(2).InnerXml.ToString)
                        Catch ex As Exception
                            typMWST = TypMWSTArt.NichtDefiniert
                        End Try
                    End If
                End If

            End With

            If strBrutto <> "" Then
                ' Only a parsed price is used. It replaces the whole Preise collection with a new
                ' one holding just this price.
                artikel.PreisWWS = New clsArtikelPreis(CDbl(strBrutto), strBezeichnung, typMWST)

                artikel.Preise = New clsArtikelPreisCollection
                artikel.Preise.AddArtikelPreis(artikel.PreisWWS)
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub WarengruppenBezeichnungEintragen(ByRef artikel As clsBaseArtikel, ByRef xmlDoc As Xml.XmlDocument, ByVal intNode As Integer)
        ' Appends to the existing Warengruppe. Because node 5 is handled before node 6, group 123
        ' and label Romane give 123 Romane.
        artikel.Warengruppe = artikel.Warengruppe & " " & objStrings.UmlauteErsetzen(xmlDoc.ChildNodes(0).ChildNodes(intNode).InnerXml.ToString)
    End Sub

    Private Sub WarengruppeEintragen(ByRef artikel As clsBaseArtikel, ByRef xmldoc As Xml.XmlDocument, ByVal intnode As Integer)
        ' Overwrites any earlier Warengruppe and marks the merchandise system as its source.
        artikel.QuelleWarengruppe = "(Quelle: WWS) "
        artikel.Warengruppe = xmldoc.ChildNodes(0).ChildNodes(intnode).InnerXml.ToString
    End Sub

    Private Sub WWSInfoEintragen(ByRef artikel As clsBaseArtikel, ByRef xmlDoc As Xml.XmlDocument, ByVal intNode As Integer)
        Dim xmlNode As Xml.XmlNode

        xmlNode = xmlDoc.ChildNodes(0).ChildNodes(intNode)

        ' Each non-blank child becomes one WWSInfo entry with its CRLF pairs removed.
        For I = 0 To xmlNode.ChildNodes.Count - 1
            If xmlNode.ChildNodes(I) IsNot Nothing Then
                If Trim(xmlNode.ChildNodes(I).InnerXml.ToString) <> "" Then
                    artikel.WWSInfo.Add(Replace(objStrings.UmlauteErsetzen(xmlNode.ChildNodes(I).InnerXml.ToString), vbCrLf, ""))
                End If
            End If
        Next
        xmlNode = Nothing

    End Sub

    Private Sub FilialenEintragen(ByRef artikel As clsBaseArtikel, ByRef xmldoc As Xml.XmlDocument, ByVal intnode As Integer)
    End Sub

    Private Sub writeLog(ByVal text As String)
        ' Logging is off unless enabled in the settings. Each entry is a timestamp, the text and a
        ' blank line. Errors are ignored so that logging never stops a fetch.
        If Grunddaten.Allgemein.ActivateLagerServerLog Then
            Try
                objutil.checkAndCreateFolder(Application.StartupPath & "\LOG\")

                ' Appends to an existing file and otherwise creates it.
                If IO.File.Exists(Application.StartupPath & "\LOG\LOG_ComLagerServer.txt") Then
                    objutil.FileWriteLine(Application.StartupPath & "\LOG\", "LOG_ComLagerServer.txt", DateTime.Now.ToString & vbCrLf & text & vbCrLf & vbCrLf, IO.FileMode.Append)
                Else
                    objutil.FileWriteLine(Application.StartupPath & "\LOG\", "LOG_ComLagerServer.txt", DateTime.Now.ToString & vbCrLf & text & vbCrLf & vbCrLf, IO.FileMode.Create)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

End Class
