' Drives a customer display through two channels: raw escape sequences sent over a serial port for
' setup and clearing, and print jobs sent to the printer named by DISPLAY_NAME, whose PrintPage
' handlers draw control characters, text and images. The public cmd* methods append
' DisplayQueueEntry objects to lstDisplayQueue and call StartAnzeigeQueue. That method drains the
' list front-first, copies each entry's data into shared fields such as posDaten or
' ZahlungsBetrag, and prints the matching PrintDocument, so its handler reads those fields. A
' timer, armed by the start and digital-receipt requests, later queues either the slide show or
' the start image. Every serial access is bracketed by SchnittStelleÖffnen and
' SchnittstellSchließen, which use the SchnittstelleBelegt flag to wait for the port and then
' release it.
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Logging
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Print
Imports Belletra.Basis.Esc_Codes
Imports Belletra.Basis.Variables
Imports Belletra.Kasse.Daten

Public Class Display_Epson_DM70

    ''' <summary>
    ''' Raw escape sequences for the serial channel. DisplayKonfigurieren writes CmdNurAnsDisplay,
    ''' CmdSpracheDeutsch, CmdCodePagePC850 and CmdFullScreen in that order, and ClearDisplay writes
    ''' CmdClearScreen.
    ''' </summary>
    Private Const CmdNurAnsDisplay = ChrW(27) & Chr(61) & ChrW(2)
    Private Const CmdClearScreen = ""
    Private Const CmdClearText = ChrW(12)
    Private Const CmdSpracheDeutsch = ChrW(27) & Chr(82) & Chr(82)
    Private Const CmdCodePagePC850 = ChrW(27) & Chr(116) & Chr(2)
    Private Const CmdInitialisierung = ChrW(27) & Chr(64)
    Private Const CmdHelligkeit_20 = ChrW(31) & "X" & Chr(1)
    Private Const CmdHelligkeit_40 = ChrW(31) & "X" & Chr(2)
    Private Const CmdHelligkeit_60 = ChrW(31) & "X" & Chr(3)
    Private Const CmdHelligkeit_100 = ChrW(31) & "X" & Chr(4)
    Private CmdFullScreen As String = ""
    ''' <summary>
    ''' The path is built once, at construction, from DatenPfad. pdDisplayStartBild_Print checks
    ''' that the file exists before loading it.
    ''' </summary>
    Private StartBildDatei As String = App.ProgPfad.DatenPfad & "Bilder\KassenDisplay\StartBild.jpg"

    ''' <summary>
    ''' Shared fallback picture. PositionAnzeige uses it whenever a type picture or a cover file is
    ''' missing.
    ''' </summary>
    Public Shared Property KeinBildDatei As String = App.ProgPfad.DatenPfad & "Bilder\KassenDisplay\KeinBild_D70.jpg"
    ''' <summary>
    ''' Pending display requests in arrival order. The cmd* methods and the timer append to it, and
    ''' StartAnzeigeQueue removes each entry after handling it. TimerAusSchalten may also prune
    ''' queued StartSlide entries.
    ''' </summary>
    Public Property lstDisplayQueue As New List(Of DisplayQueueEntry)
    ''' <summary>
    ''' Re-entrancy guard for StartAnzeigeQueue. While it is True, a new request only appends its
    ''' entry, and the loop that is already running picks it up. The timer's Tick also waits while
    ''' it is True.
    ''' </summary>
    Public Property AnzeigeQueueRunning As Boolean = False
    ''' <summary>
    ''' True between SchnittStelleÖffnen and SchnittstellSchließen. Other callers poll it before
    ''' they take the port.
    ''' </summary>
    Private Property SchnittstelleBelegt As Boolean = False
    Private Property LastAction As eDisplayAnzeigeTyp = eDisplayAnzeigeTyp.Clear

    ''' <summary>
    ''' Shared fields that the print handlers read. StartAnzeigeQueue overwrites them from each
    ''' entry just before printing, so a handler always sees the values of the entry being printed.
    ''' </summary>
    Public ZahlungsBetrag As Double
    Public GegebenBetrag As Double
    Public RückgeldBetrag As Double
    ''' <summary>
    ''' Set from the constructor's optional argument. pdDisplayTotal_Print draws it in the QR font
    ''' when it is not empty.
    ''' </summary>
    Public GoogleLink As String
    Public TextFuerZahlung As String
    Public TextFuerDigitalerBon As String

    Public QR_DigitalerBon As String 'Für digitales Belegholen
    Public posDaten As PositionAnzeige
    ''' <summary>
    ''' Reset to 0 by InitializeDisplay.
    ''' </summary>
    Public SummeBeleg As Double

    ''' <summary>
    ''' One pending display request. The constructor overload used fills only the fields its
    ''' AnzeigeTyp needs; the other fields keep their defaults of 0 or Nothing.
    ''' </summary>
    Class DisplayQueueEntry
        Public Property AnzeigeTyp As eDisplayAnzeigeTyp
        Public Property positionsDaten As PositionAnzeige

        Public Property Zahlungsbetrag As Double
        Public Property KundeBetrag As Double
        Public Property RückBetrag As Double
        Public Property TextFuerZahlung As String

        Public Property TextFuerDigitalerBon As String
        Public Property QR_DigitalerBon As String

        Public Sub New(AnzeigeTyp As eDisplayAnzeigeTyp, TextFuerDigitalerBon As String, QR_DigitalerBon As String)
            Me.AnzeigeTyp = AnzeigeTyp
            Me.TextFuerDigitalerBon = TextFuerDigitalerBon
            Me.QR_DigitalerBon = QR_DigitalerBon
        End Sub

        Public Sub New(AnzeigeTyp As eDisplayAnzeigeTyp, ZahlungsBetrag As Double, KundeBetrag As Double, RückBetrag As Double, TextFuerZahlung As String)
            Me.AnzeigeTyp = AnzeigeTyp
            Me.Zahlungsbetrag = ZahlungsBetrag
            Me.KundeBetrag = KundeBetrag
            Me.RückBetrag = RückBetrag
            Me.TextFuerZahlung = TextFuerZahlung
        End Sub

        Public Sub New(AnzeigeTyp As eDisplayAnzeigeTyp, positionsDaten As PositionAnzeige)
            Me.AnzeigeTyp = AnzeigeTyp
            Me.positionsDaten = positionsDaten
        End Sub

        Public Sub New(AnzeigeTyp As eDisplayAnzeigeTyp)
            Me.AnzeigeTyp = AnzeigeTyp
        End Sub
    End Class

    ''' <summary>
    ''' Data for one sold line item. Setting BildArt or ISBN also sets Bild, so whichever of the two
    ''' is set last decides the picture.
    ''' </summary>
    Public Class PositionAnzeige
        Enum eBildArt
            Nix
            Position
            Gutschein
            Gutschschrift
            Auszahlung
            Einzahlung
            Storno
            Anzahlung
        End Enum

        ''' <summary>
        ''' The setter maps the type to a picture under DatenPfad\Bilder\KassenDisplay. Nix and
        ''' Position match no case and leave Bild as it was, but Bild still goes through the
        ''' existence check below, so a missing file becomes KeinBildDatei.
        ''' </summary>
        Public Property BildArt As eBildArt
            Get
                Return _BildArt
            End Get
            Set(value As eBildArt)
                _BildArt = value

                Dim Pfad As String = App.ProgPfad.DatenPfad & "Bilder\KassenDisplay\"
                Select Case _BildArt
                    Case eBildArt.Auszahlung : Bild = Pfad & "Auszahlung.jpg"
                    Case eBildArt.Einzahlung : Bild = Pfad & "Einzahlung.jpg"
                    Case eBildArt.Storno : Bild = Pfad & "Storno.jpg"
                    Case eBildArt.Gutschein : Bild = Pfad & "Gutschein.jpg"
                    Case eBildArt.Gutschschrift : Bild = Pfad & "Gutschrift.jpg"
                    Case eBildArt.Anzahlung : Bild = Pfad & "Anzahlung.jpg"
                End Select
                If Not File.Exists(Bild) Then Bild = KeinBildDatei
            End Set
        End Property

        Private _BildArt As eBildArt

        Public Property ISBN As String
            Get
                Return _ISBN
            End Get
            Set(value As String)
                _ISBN = value
                ' An empty ISBN leaves Bild untouched. Any other ISBN replaces Bild with the cover
                ' path or with the fallback picture.
                If Not UtilString.IsStringLeer(_ISBN) Then Bild = getCoverPath(_ISBN)
            End Set
        End Property
        Private _ISBN As String = ""


        ''' <summary>
        ''' Hyphens are removed before the lookup, so "978-3-16-148410-0" becomes DatenPfad &amp;
        ''' "Bilder\9783161484100.jpg". An empty ISBN or a missing file both yield KeinBildDatei.
        ''' </summary>
        Public Function getCoverPath(ISBN As String) As String
            Dim cover As String = ""
            If Not UtilString.IsStringLeer(ISBN) Then
                cover = App.ProgPfad.DatenPfad & "Bilder\" & ISBN.Replace("-", "") & ".jpg"
                If Not File.Exists(cover) Then
                    cover = KeinBildDatei
                End If
            Else
                cover = KeinBildDatei
            End If
            Return cover
        End Function

        Property MatchCode As String = ""
        Property Menge As Double = 1.0
        Property VK As Double = 0.0
        Property Rabatt As Double = 0.0
        Property Mwst_Satz As Double = 7.0
        Property Mwst_Betrag As Double = 0.0
        Property Bild As String = ""

        ''' <summary>
        ''' pdDisplayItem_Print prints this value on its "Summe:" line.
        ''' </summary>
        Property GesamtSumme As Double = 0.0
    End Class

    ''' <summary>
    ''' Each member selects exactly one PrintDocument branch in StartAnzeigeQueue.
    ''' </summary>
    Enum eDisplayAnzeigeTyp
        StartSlide
        StopSlide
        StartBild
        Position
        Zahlungsdaten
        DigitalerBon
        Clear
    End Enum

    ''' <summary>
    ''' Name of the printer that every PrintDocument targets. The constructor sets it from its
    ''' DisplayName argument or from GlobalVar.Kasse_DisplaySystemName.
    ''' </summary>
    Private DISPLAY_NAME As String = ""
    ''' <summary>
    ''' Single-character codes drawn onto the print page as text at (1,1), not sent over serial.
    ''' CMD_SLIDE_SHOW_OFF holds one double-quote character, because VB doubles the quote inside a
    ''' literal.
    ''' </summary>
    Const CMD_CLEAR = "a"
    Const CMD_SLIDE_SHOW_ON = "!"
    Const CMD_SLIDE_SHOW_OFF = """"
    Const CMD_LAYOUT_CHAR = "L"
    Const CMD_RED_CHAR = "R"
    Const CMD_ORG_CHAR = "B"

    ''' <summary>
    ''' All four fonts are 2 points. ControlFont carries the clear and slide codes, ControlAFont
    ''' carries CMD_ORG_CHAR, DMDCharacter carries the readable text, and QRCodeFont carries the QR
    ''' data and GoogleLink.
    ''' </summary>
    Private ControlFont As New Font("Consolas", 2, FontStyle.Regular)
    Private ControlAFont As New Font("Courier New", 2, FontStyle.Regular)
    Private DMDCharacter As New Font("MS Gothic", 2, FontStyle.Regular)
    Private QRCodeFont As New Font("Lucida Console", 2, FontStyle.Regular)

    ''' <summary>
    ''' The item picture area is 260x330 at (Bild_x, Bild_y), so it spans x 500 to 760 and y 140 to
    ''' 470, inside the 800x480 page. GetImage scales pictures to this exact size.
    ''' </summary>
    Const ImageAreaW = 260
    Const ImageAreaH = 330

    Const Image_VollBildAreaW = 800
    Const Image_VollBildAreaH = 480

    Const Bild_x = 500
    Const Bild_y = 140
    Private destRect_Bild As Rectangle
    Private destRect_VollBild As Rectangle

    Const Loeschen_x = 500
    Const Loeschen_y = 100

    ''' <summary>
    ''' Line widths used to right-align amounts by padding with spaces. For example, "Gesamt: " is 8
    ''' characters and "12,50 €" is 7, so 16 - 8 - 7 = 1 space. If the label and amount are longer
    ''' than the width, Space gets a negative count and throws, and the handler's Try logs it.
    ''' </summary>
    Const AnzahlZeichenZeile = 16
    Const AnzahlZeichenZeile_Zahlen = 32

    Const TextAreaW = 800
    Const TextAreaH = 480

    Const QRCodeW = 87
    Const QRCodeH = 87

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses bind. Assigning a fresh document from
    ''' GetPrintDocument moves the PrintPage handler to the new object automatically.
    ''' </summary>
    Private WithEvents pdDisplayInitial As PrintDocument
    Private WithEvents pdDisplayItem As PrintDocument
    Private WithEvents pdDisplayTotal As PrintDocument
    Private WithEvents pdDisplayDigitalerBon As PrintDocument
    Private WithEvents pdDisplayClear As PrintDocument
    Private WithEvents pdDisplayStartSlide As PrintDocument
    Private WithEvents pdDisplayStopSlide As PrintDocument
    Private WithEvents pdDisplayStartBild As PrintDocument
    Private PortName As String

    Private _objSer As SerialPort
    ''' <summary>
    ''' Created lazily from PortName on first use. If creation throws, a message box shows the error
    ''' and Nothing is returned.
    ''' </summary>
    Private Property objSer As SerialPort
        Get
            If _objSer Is Nothing Then
                Try
                    _objSer = getNewSerialPort(PortName)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
            Return _objSer
        End Get
        Set(value As SerialPort)
            _objSer = value
        End Set
    End Property

    Private BackColor As Color

    Private WithEvents Timer1 As New Timer()
    Private rBool As New RegistryBool(RegistrySection.LocalUserData)
    Private rint As New RegistryInt(RegistrySection.LocalUserData)

    ''' <summary>
    ''' Acts only when no queue run is in progress; otherwise the next tick retries. The timer is
    ''' switched off first, so each arming leads to one queued StartSlide or StartBild entry, chosen
    ''' by SlideShowAktiviert.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If AnzeigeQueueRunning = False Then
                TimerAusSchalten()
                If SlideShowAktiviert = True Then
                    lstDisplayQueue.Add(New DisplayQueueEntry(eDisplayAnzeigeTyp.StartSlide))
                Else
                    lstDisplayQueue.Add(New DisplayQueueEntry(eDisplayAnzeigeTyp.StartBild))
                End If
                StartAnzeigeQueue()
            End If
        Catch ex As Exception
            MsgBox("Fehler bei Timer:" & ex.ToString)
        End Try
    End Sub

    Private SlideShowAktiviert As Boolean
    Public DauerAnzeigeDigitalerBon As Integer = 1000


    ''' <summary>
    ''' Delay in seconds, read from the registry when the object is built, with a default of 20.
    ''' TimerSetzen multiplies it by DauerAnzeigeDigitalerBon (1000), so 20 becomes 20000 ms.
    ''' </summary>
    Public Property WartenBisDigitalerBonGelöschtWird As Integer = rint.GetSetting("Kasse_DauerAnzeigeDigitalerBon", 20)
    Dim Interval As Integer

    Private Sub TimerAnSchalten()
        Interval = WartenBisDigitalerBonGelöschtWird
        TimerSetzen()
    End Sub

    ''' <summary>
    ''' Setting Interval to 0 makes TimerSetzen stop the timer. Queued StartSlide entries are then
    ''' pruned, except one that sits last in the list.
    ''' </summary>
    Private Sub TimerAusSchalten()
        Interval = 0
        TimerSetzen()
        Dim tt As List(Of DisplayQueueEntry) = (From n As DisplayQueueEntry In lstDisplayQueue Where n.AnzeigeTyp = eDisplayAnzeigeTyp.StartSlide).ToList
        If tt.Count > 0 Then
            Stop
        End If
        ' Iterating over the separate list tt allows removal from lstDisplayQueue.
        ' StartAnzeigeQueue later removes its current entry by reference, which does nothing if
        ' the entry was already pruned here.
        For Each tmp In tt
            If Not tmp.Equals(lstDisplayQueue.Last) Then lstDisplayQueue.Remove(tmp)
        Next
    End Sub

    Private Sub TimerSetzen()
        ' An Interval of 0 means off. Any other value is taken as seconds and converted to
        ' milliseconds with DauerAnzeigeDigitalerBon.
        If UtilInt.NZ(Interval, 0) = 0 Then
            Timer1.Stop()
        Else
            Timer1.Interval = UtilInt.NZ(Interval, 0) * DauerAnzeigeDigitalerBon
            Timer1.Start()
        End If
    End Sub


    ''' <summary>
    ''' If the port is marked busy, the method polls every 100 ms for up to 5000 ms, which is 50
    ''' polls. The loop exits early once the flag clears.
    ''' </summary>
    Private Sub SchnittStelleÖffnen()
        If SchnittstelleBelegt = True Then
            Dim AbbruchMs As Double = 5000
            Dim akt_Zeit As Double = 0
            While akt_Zeit < AbbruchMs
                akt_Zeit += 100
                System.Threading.Thread.Sleep(100)
                If SchnittstelleBelegt = False Then akt_Zeit = AbbruchMs
            End While
        End If

        ' If the port is still busy after the wait, it is forced closed, and then this caller
        ' claims it. An Open failure is only logged, so callers check IsOpen before writing.
        If SchnittstelleBelegt = True Then SchnittstellSchließen()
        SchnittstelleBelegt = True
        Try
            If objSer.IsOpen = False Then objSer.Open()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei SchnittStelleÖffnen", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes nothing unless the port is already open. The four sequences go out in this fixed
    ''' order.
    ''' </summary>
    Private Sub DisplayKonfigurieren()
        If objSer.IsOpen = True Then
            objSer.Write(CmdNurAnsDisplay)
            objSer.Write(CmdSpracheDeutsch)
            objSer.Write(CmdCodePagePC850)
            objSer.Write(CmdFullScreen)
        End If
    End Sub

    ''' <summary>
    ''' Close errors are swallowed, and the busy flag is always cleared so that a waiting
    ''' SchnittStelleÖffnen can proceed.
    ''' </summary>
    Private Sub SchnittstellSchließen()
        Try
            If objSer.IsOpen = True Then
                objSer.Close()
                objSer.Dispose()
            End If
        Catch ex As Exception
        End Try
        SchnittstelleBelegt = False
    End Sub


    ''' <summary>
    ''' Builds the two target rectangles, which stay empty until this runs. It also reads the
    ''' slide-show setting and opens, configures and closes the port once. The parameterless
    ''' constructor skips this method.
    ''' </summary>
    Public Sub InitializeDisplay()
        SummeBeleg = 0
        destRect_Bild = New Rectangle(Bild_x, Bild_y, ImageAreaW, ImageAreaH)
        destRect_VollBild = New Rectangle(0, 0, Image_VollBildAreaW, Image_VollBildAreaH)

        SlideShowAktiviert = rBool.GetSetting("Kasse_Display_SlideShowAktiv", False)

        Try
            SchnittStelleÖffnen()
            DisplayKonfigurieren()
            SchnittstellSchließen()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei InitializeDisplay", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each call returns a fresh document aimed at DISPLAY_NAME. StandardPrintController prints
    ''' without showing the progress dialog.
    ''' </summary>
    Public Function GetPrintDocument() As PrintDocument
        Dim d As New PrintDocument
        Dim p As New StandardPrintController()
        d.PrintController = p
        d.PrinterSettings.PrinterName = DISPLAY_NAME
        Return d
    End Function


    ''' <summary>
    ''' Print() raises PrintPage synchronously on this thread, so every entry is fully drawn before
    ''' the next one starts. Entries queued while the loop runs are handled in the same run.
    ''' </summary>
    Public Sub StartAnzeigeQueue()
        If AnzeigeQueueRunning = True Then Exit Sub
        AnzeigeQueueRunning = True
        While lstDisplayQueue.Count > 0
            Dim Eintrag As DisplayQueueEntry = lstDisplayQueue.Item(0)
            Try

                ' Errors from a single entry are swallowed so that the entry is still removed and
                ' cannot block the entries behind it.
                Select Case Eintrag.AnzeigeTyp
                    Case eDisplayAnzeigeTyp.Clear
                        pdDisplayClear = GetPrintDocument()
                        pdDisplayClear.Print()
                    Case eDisplayAnzeigeTyp.DigitalerBon
                        QR_DigitalerBon = Eintrag.QR_DigitalerBon
                        TextFuerDigitalerBon = Eintrag.TextFuerDigitalerBon
                        pdDisplayDigitalerBon = GetPrintDocument()
                        pdDisplayDigitalerBon.Print()
                    Case eDisplayAnzeigeTyp.Position
                        posDaten = Eintrag.positionsDaten
                        pdDisplayItem = GetPrintDocument()
                        pdDisplayItem.Print()
                    Case eDisplayAnzeigeTyp.StartBild
                        pdDisplayStartBild = GetPrintDocument()
                        pdDisplayStartBild.Print()
                    Case eDisplayAnzeigeTyp.StartSlide
                        pdDisplayStartSlide = GetPrintDocument()
                        pdDisplayStartSlide.Print()
                    Case eDisplayAnzeigeTyp.StopSlide
                        pdDisplayStopSlide = GetPrintDocument()
                        pdDisplayStopSlide.Print()
                    Case eDisplayAnzeigeTyp.Zahlungsdaten
                        TextFuerZahlung = Eintrag.TextFuerZahlung
                        ZahlungsBetrag = Eintrag.Zahlungsbetrag
                        GegebenBetrag = Eintrag.KundeBetrag
                        RückgeldBetrag = Eintrag.RückBetrag

                        pdDisplayTotal = GetPrintDocument()
                        pdDisplayTotal.Print()
                End Select

            Catch ex As Exception
            End Try


            lstDisplayQueue.Remove(Eintrag)
        End While
        AnzeigeQueueRunning = False
    End Sub

    ''' <summary>
    ''' Only arms the timer. The slide show starts after WartenBisDigitalerBonGelöschtWird seconds,
    ''' through Tick, once the queue is idle.
    ''' </summary>
    Public Sub cmdStartSlide()
        Try
            TimerAnSchalten()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei cmdStartSlide", ex)
        End Try
    End Sub

    Public Sub cmdStopSlide()
        Try
            LastAction = eDisplayAnzeigeTyp.StopSlide

            lstDisplayQueue.Add(New DisplayQueueEntry(eDisplayAnzeigeTyp.StopSlide))
            StartAnzeigeQueue()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei cmdStopSlide", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like cmdStartSlide, it only arms the timer. Tick then decides between the start image and
    ''' the slide show.
    ''' </summary>
    Public Sub cmdStartBildAnzeigen()
        Try
            TimerAnSchalten()
            LastAction = eDisplayAnzeigeTyp.StartBild
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei cmdStartBildAnzeigen", ex)
        End Try
    End Sub

    Public Sub cmdPosition(positionsDaten As PositionAnzeige)
        Try
            LastAction = eDisplayAnzeigeTyp.Position

            lstDisplayQueue.Add(New DisplayQueueEntry(eDisplayAnzeigeTyp.Position, positionsDaten))
            StartAnzeigeQueue()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei cmdPosition", ex)
        End Try
    End Sub

    Public Sub cmdZahlungsDaten(ZahlungsBetrag As Double, KundeBetrag As Double, RückBetrag As Double, TextFuerZahlung As String)
        Try
            lstDisplayQueue.Add(New DisplayQueueEntry(eDisplayAnzeigeTyp.Zahlungsdaten, ZahlungsBetrag, KundeBetrag, RückBetrag, TextFuerZahlung))
            StartAnzeigeQueue()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, $"Unbekannter Fehler bei cmdZahlungsDaten mit ZahlungsBetrag {ZahlungsBetrag.ToString}, KundeBetrag {KundeBetrag.ToString}, RückBetrag {RückBetrag.ToString}, TextFuerZahlung {TextFuerZahlung.ToString}", ex)
        End Try
    End Sub

    ''' <summary>
    ''' The timer is armed after the queue has run. Because the digital-receipt handler does not
    ''' stop the timer, the display returns to the start screen after the delay, unless a later
    ''' Position, Zahlungsdaten, Clear or StartBild print stops the timer first.
    ''' </summary>
    Public Sub cmdDigitalerBonAnzeigen(TextFuerDigitalerBon As String, QR_DigitalerBon As String)
        Try
            LastAction = eDisplayAnzeigeTyp.DigitalerBon

            lstDisplayQueue.Add(New DisplayQueueEntry(eDisplayAnzeigeTyp.DigitalerBon, TextFuerDigitalerBon, QR_DigitalerBon))
            StartAnzeigeQueue()

            TimerAnSchalten()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, $"Unbekannter Fehler bei cmdDigitalerBonAnzeigen mit TextDigiBon {TextFuerDigitalerBon} und QrData {QR_DigitalerBon}", ex)
        End Try
    End Sub

    Public Sub cmdClear()
        Try
            LastAction = eDisplayAnzeigeTyp.Clear

            lstDisplayQueue.Add(New DisplayQueueEntry(eDisplayAnzeigeTyp.Clear))
            StartAnzeigeQueue()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei cmdClear", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the display, then draws the slide-show-on code.
    ''' </summary>
    Private Sub pdDisplayStartSlide_Print(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayStartSlide.PrintPage
        Try
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            LöschenansDisplaySenden(e)
            e.Graphics.DrawString(CMD_SLIDE_SHOW_ON, ControlFont, Brushes.Black, 1, 1)  '!
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei pdDisplayStartSlide_Print", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the slide-off and clear codes at the same spot, then also clears over serial.
    ''' </summary>
    Private Sub pdDisplayStopSlide_Print(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayStopSlide.PrintPage
        Try
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            e.Graphics.DrawString(CMD_SLIDE_SHOW_OFF, ControlFont, Brushes.Black, 1, 1)   '"

            e.Graphics.DrawString(CMD_CLEAR, ControlFont, Brushes.Black, 1, 1)
            ClearDisplay()

        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei pdDisplayStopSlide_Print", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stops any pending return timer, clears, then draws the start picture over the full 800x480
    ''' page. If the image fails to load, DrawImage receives Nothing, throws, and the outer Try logs
    ''' it.
    ''' </summary>
    Private Sub pdDisplayStartBild_Print(sender As Object, e As PrintPageEventArgs) Handles pdDisplayStartBild.PrintPage
        Try
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            TimerAusSchalten()
            LöschenansDisplaySenden(e)
            If Not File.Exists(StartBildDatei) Then
                MsgBox("Die Datei: " & StartBildDatei & " konnte nicht gefunden werden")
                Exit Sub
            End If

            Dim Bild As Image = GetImage_VollBild(StartBildDatei)
            e.Graphics.DrawImage(Bild, destRect_VollBild, 0, 0, 799, 479, GraphicsUnit.Pixel)
            Bild.Dispose()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei pdDisplayStartBild_Print", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws nothing without position data. Otherwise it prints the article text truncated to 35
    ''' characters, the quantity and price, a separator, the line total and the sum, plus the
    ''' picture to the right.
    ''' </summary>
    Private Sub pdDisplayItem_Print(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayItem.PrintPage
        Try
            If posDaten Is Nothing Then Exit Sub
            TimerAusSchalten()
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            LöschenansDisplaySenden(e)
            e.Graphics.DrawString(CMD_ORG_CHAR, ControlAFont, Brushes.Black, 1, 1)  'B
            e.Graphics.DrawString(Left(posDaten.MatchCode, 35), DMDCharacter, Brushes.Black, 1, 2)

            Dim VariableString As String = "Menge: "
            If posDaten.Menge = 1 Then VariableString = ""
            VariableString = Format(posDaten.Menge, "##") & " X "
            ' With Menge 2 and VK 3.5 in a German culture, the row is "2 X " (4 characters) plus
            ' 16 - 4 - 6 = 6 spaces plus "3,50 €".
            e.Graphics.DrawString(VariableString & Space(AnzahlZeichenZeile - VariableString.Length - Format(posDaten.VK, "c").Length) & Format(posDaten.VK, "c"), DMDCharacter, Brushes.Black, 1, 5)

            e.Graphics.DrawString(StrDup(AnzahlZeichenZeile, "-"), DMDCharacter, Brushes.Black, 1, 6)

            VariableString = "Gesamt: "
            ' The line total is computed here as VK multiplied by Menge.
            e.Graphics.DrawString(VariableString & Space(AnzahlZeichenZeile - VariableString.Length - Format(posDaten.VK * posDaten.Menge, "c").Length) & Format(posDaten.VK * posDaten.Menge, "c"), DMDCharacter, Brushes.Black, 1, 7)

            VariableString = "Summe: "
            e.Graphics.DrawString(VariableString & Space(AnzahlZeichenZeile - VariableString.Length - Format(SummeBeleg, "c").Length) & Format(posDaten.GesamtSumme, "c"), DMDCharacter, Brushes.Black, 1, 10)

            ' Picture errors are caught locally, so the text already drawn on the page is kept. If
            ' GetImage returns Nothing, DrawImage throws and a message box appears.
            If Not UtilString.IsStringLeer(posDaten.Bild) Then
                Try
                    Dim Bild As Image = GetImage(posDaten.Bild)
                    e.Graphics.DrawImage(Bild, destRect_Bild, 0, 0, 259, 329, GraphicsUnit.Pixel)
                    Bild.Dispose()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If
            e.HasMorePages = False
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei pdDisplayItem_Print", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the wider 32-character width. For example, "Zahlungsbetrag: " is 16 characters and
    ''' "25,00 €" is 7, which leaves 9 spaces.
    ''' </summary>
    Private Sub pdDisplayTotal_Print(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayTotal.PrintPage
        Try
            TimerAusSchalten()
            LöschenansDisplaySenden(e)
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            e.Graphics.DrawString(CMD_ORG_CHAR, ControlAFont, Brushes.Black, 1, 1)  'B
            e.Graphics.DrawString(Left(TextFuerZahlung, 35), DMDCharacter, Brushes.Black, 1, 2)

            Dim VariableString As String = "Zahlungsbetrag: "
            e.Graphics.DrawString(VariableString & Space(AnzahlZeichenZeile_Zahlen - VariableString.Length - Format(ZahlungsBetrag, "c").Length) & Format(ZahlungsBetrag, "c"), DMDCharacter, Brushes.Black, 1, 7)

            VariableString = "Betrag erhalten: "
            e.Graphics.DrawString(VariableString & Space(AnzahlZeichenZeile_Zahlen - VariableString.Length - Format(GegebenBetrag, "c").Length) & Format(GegebenBetrag, "c"), DMDCharacter, Brushes.Black, 1, 8)

            VariableString = "Zurück: "
            e.Graphics.DrawString(VariableString & Space(AnzahlZeichenZeile_Zahlen - VariableString.Length - Format(RückgeldBetrag, "c").Length) & Format(RückgeldBetrag, "c"), DMDCharacter, Brushes.Black, 1, 10)

            ' x evaluates to 350 and y to 140, left of the picture area at x 500. The
            ' digital-receipt QR data uses the same spot.
            Dim x As Integer = 180 * 2 - 10
            Dim y As Integer = Bild_y
            If Not UtilString.IsStringLeer(GoogleLink) Then
                e.Graphics.DrawString(GoogleLink, QRCodeFont, Brushes.Black, x, y)
            End If
            e.HasMorePages = False
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei pdDisplayTotal_Print", ex)
        End Try
    End Sub

    ''' <summary>
    ''' If the text is empty, only the clear step and the B code are drawn. This handler does not
    ''' stop the timer that cmdDigitalerBonAnzeigen arms.
    ''' </summary>
    Private Sub pdDisplayDigitalerBon_Print(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayDigitalerBon.PrintPage
        Try
            LöschenansDisplaySenden(e)
            e.Graphics.PageUnit = GraphicsUnit.Pixel
            e.Graphics.DrawString(CMD_ORG_CHAR, ControlAFont, Brushes.Black, 1, 1)  'B
            If Not UtilString.IsStringLeer(TextFuerDigitalerBon) Then
                Dim x As Integer = 180 * 2 - 10
                Dim y As Integer = Bild_y
                e.Graphics.DrawString(Left(TextFuerDigitalerBon, 35), DMDCharacter, Brushes.Black, 1, 2)
                e.Graphics.DrawString(QR_DigitalerBon, QRCodeFont, Brushes.Black, x, y)
            End If
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Unbekannter Fehler bei pdDisplayDigitalerBon_Print", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Callback required by GetThumbnailImage. It returns False so that scaling is never aborted.
    ''' </summary>
    Public Shared Function AbortThumbnailGeneration() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Loads the file and returns a copy scaled to exactly 800x480, whatever the source's aspect
    ''' ratio. Failures are logged and return Nothing.
    ''' </summary>
    Private Function GetImage_VollBild(DateiName As String) As Image
        Try
            Dim b As Image = Image.FromFile(DateiName)
            Dim img As Image
            Dim AbortFunctionPointer As New Image.GetThumbnailImageAbort(AddressOf Display_Epson_DM70.AbortThumbnailGeneration)
            img = b.GetThumbnailImage(Image_VollBildAreaW, Image_VollBildAreaH, AbortFunctionPointer, IntPtr.Zero)
            GetImage_VollBild = img
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, $"Fehler bei GetImageVollbild für Datei {DateiName}", ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same as GetImage_VollBild, but scales to the 260x330 item picture area.
    ''' </summary>
    Private Function GetImage(DateiName As String) As Image
        Try
            Dim b As Image = Image.FromFile(DateiName)
            Dim img As Image
            Dim AbortFunctionPointer As New Image.GetThumbnailImageAbort(AddressOf Display_Epson_DM70.AbortThumbnailGeneration)
            img = b.GetThumbnailImage(ImageAreaW, ImageAreaH, AbortFunctionPointer, IntPtr.Zero)
            GetImage = img
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, $"Fehler bei GetImage für Datei {DateiName}", ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Configures the port without opening it: 19200 baud, no parity, and 1000 ms timeouts. With
    ''' ASCII encoding, string writes turn characters above 127 into '?'.
    ''' </summary>
    Public Function getNewSerialPort(portname As String) As SerialPort
        Try
            Dim s As New SerialPort 'Das Seriell port an dem Gerät öffnen
            s.PortName = portname
            s.Encoding = System.Text.Encoding.ASCII
            s.Parity = Parity.None
            'So lange versuchen zu Lesen
            s.ReadTimeout = 1000
            'Daten Senden, so lange o Write Zeit
            s.WriteTimeout = 1000
            s.BaudRate = 19200
            Return s
        Catch ex As Exception
            'aufgeben, Port nicht da, Hardware nicht vorhanden
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens the port, sends the text as UTF-8 bytes through the byte overload, then closes the
    ''' port. The byte overload bypasses the port's ASCII encoding, so non-ASCII characters arrive
    ''' as multi-byte sequences.
    ''' </summary>
    Private Sub Schreibe(st1 As String)
        SchnittStelleÖffnen()
        Dim pos As Integer
        Do
            pos = InStr(st1, vbCrLf)
            If pos = 0 Then Exit Do
            If Len(st1) = 2 Then
                st1 = ""
            Else
                st1 = Left(st1, pos - 1) & Mid(st1, pos + 1)
            End If
        Loop
        If st1 Is Nothing Then st1 = ""
        Dim Länge As Integer = System.Text.Encoding.UTF8.GetBytes(st1).Length
        Dim buffer() As Byte = System.Text.Encoding.UTF8.GetBytes(st1)
        objSer.Write(buffer, 0, Länge)
        SchnittstellSchließen()
    End Sub

    ''' <summary>
    ''' Uses a full open-write-close cycle of its own, so the caller must not hold the port. Errors
    ''' are logged, not rethrown.
    ''' </summary>
    Private Sub ClearDisplay()
        Try
            SchnittStelleÖffnen()
            If objSer.IsOpen = True Then objSer.Write(CmdClearScreen)
            SchnittstellSchließen()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Fehler bei ClearDisplay", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every content handler calls this first. It marks the job as a single page, draws the
    ''' slide-off and clear codes, and also clears over serial, so each screen starts blank.
    ''' </summary>
    Private Function LöschenansDisplaySenden(e As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Try
            e.HasMorePages = False
            e.Graphics.DrawString(CMD_SLIDE_SHOW_OFF, ControlFont, Brushes.Black, 1, 1)   '"
            e.Graphics.DrawString(CMD_CLEAR, ControlFont, Brushes.Black, 1, 1)
            ClearDisplay()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Fehler bei LöschenansDisplaySenden", ex)
        End Try
    End Function


    ''' <summary>
    ''' Also stops the timer, so a pending return to the start screen does not fire after an
    ''' explicit clear.
    ''' </summary>
    Private Sub pdDisplayClear_Print(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayClear.PrintPage
        Try
            TimerAusSchalten()
            LöschenansDisplaySenden(e)
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, "Fehler bei pdDisplayClear_Print", ex)
        End Try
    End Sub


    ''' <summary>
    ''' Leaves PortName and DISPLAY_NAME unset and does not call InitializeDisplay.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' A missing port shows a message and returns before any setup. Colons are stripped, so "COM3:"
    ''' becomes "COM3". An empty DisplayName falls back to the global system name, and then
    ''' InitializeDisplay configures the device.
    ''' </summary>
    Public Sub New(PortName As String, DisplayName As String, Optional GoogleLinkFuerQR As String = "")
        Try
            If UtilString.IsStringLeer(PortName) Then
                MsgBox("Es wurde kein Port für das Display angegeben")
                Exit Sub
            End If
            Me.PortName = PortName.Replace(":", "")
            GoogleLink = UtilString.NZ(GoogleLinkFuerQR)
            If Not UtilString.IsStringLeer(DisplayName) Then
                DISPLAY_NAME = DisplayName
            Else
                DISPLAY_NAME = GlobalVar.Kasse_DisplaySystemName
            End If

            InitializeDisplay()
        Catch ex As Exception
            Warn(LibrasModul.HardwareModul, $"Fehler bei new(). Portname {PortName}, DisplayName {DisplayName}, GoogleLinkFuerQR {GoogleLinkFuerQR}", ex)
        End Try
    End Sub

End Class
