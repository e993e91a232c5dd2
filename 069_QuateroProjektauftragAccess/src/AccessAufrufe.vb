' A COM-visible facade that lets an outside caller run order and position operations of this
' program. Most public methods follow one pattern: GetWCFServer builds a client for a service name
' derived from the program id, and starts the PosBearbeitung executable if no server answers. The
' method then opens the connection, calls one service operation and closes it. Other methods work
' in-process: position-code checks through one lazily created helper, deletion helpers, a formula
' evaluator that lets the SQL server compute the result, and label processing. Option Compare Text
' makes string comparisons such as the origin check "P" case-insensitive.
Option Compare Text
Option Strict Off
Imports System.Runtime.InteropServices

''' <summary>
''' Registers the class for COM under the three identifiers declared below, so COM callers create it
''' and call its public members.
''' </summary>
<ComClass(Quatero.Projektauftrag.Access.AccessAufrufe.ClassId, Quatero.Projektauftrag.Access.AccessAufrufe.InterfaceId, Quatero.Projektauftrag.Access.AccessAufrufe.EventsId)>
Public Class AccessAufrufe
    Implements IDisposable

#Region "COM GUIDs"

    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "d4038967-32bd-49b7-a4d1-b38924b62c2e"
    Public Const InterfaceId As String = "28790be8-be86-41d1-8a4a-b7f456330fb3"
    Public Const EventsId As String = "91c9383b-138e-4241-89fe-530b260f5002"

#End Region


    ''' <summary>
    ''' Shared by ValidKennungChar and KorrektKennungStringForInsert and created on the first call
    ''' to either. The GAEBBieter flag of that first call is kept, and later calls with a different
    ''' flag reuse the existing instance.
    ''' </summary>
    Private objKennungHandling As Datenzugriff.evrovanProjektauftrag.clsPositionsKennungen
    ''' <summary>
    ''' Holds the worker of the latest AuftragFuerKundeAnlegen call; each call replaces it and the
    ''' worker clears it when its work ends.
    ''' </summary>
    Private objBW As System.ComponentModel.BackgroundWorker


    Public Function ValidKennungChar(ByVal GAEBBieter As Boolean, ByVal AktKennung As String, ByVal NeueKennung As String) As Boolean

        If objKennungHandling Is Nothing Then objKennungHandling = New Datenzugriff.evrovanProjektauftrag.clsPositionsKennungen(GAEBBieter)

        ' ValidChar on the next line is called on the helper after the current code has been
        ' stored here, so the order of these two steps matters.
        objKennungHandling.AktPositionsKennung = AktKennung

        Return objKennungHandling.ValidChar(NeueKennung)


    End Function

    Public Function KorrektKennungStringForInsert(ByVal GAEBBieter As Boolean, ByVal KennungString As String, ByVal NeueKennung As String) As String

        If objKennungHandling Is Nothing Then objKennungHandling = New Datenzugriff.evrovanProjektauftrag.clsPositionsKennungen(GAEBBieter)

        Return objKennungHandling.KorrektKennungStringForInsert(KennungString, NeueKennung)

    End Function


    ''' <summary>
    ''' Returns True in both branches; the result reaches the caller through the ByRef AktKennung. A
    ''' character accepted locally is appended to the corrected code, otherwise the code entry is
    ''' handed to the WCF server.
    ''' </summary>
    Public Function CheckPositionKennung(ByVal GAEBBieter As Boolean, ByRef AktKennung As String, ByVal NeueKennung As String) As Boolean
        Dim ServerWarSchon As Boolean = False
        Dim WCFClient As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService) = Nothing
        Dim AppServer As Datenzugriff.IProjektauftragService = Nothing
        Dim ServerStellt As Boolean = True

        If ValidKennungChar(GAEBBieter, AktKennung, NeueKennung) Then

            ' The string returned for insertion is followed by the new character, and the whole
            ' replaces the caller's code.
            AktKennung = KorrektKennungStringForInsert(GAEBBieter, AktKennung, NeueKennung) & NeueKennung

            Return True

        Else

            ' OpenConnection follows right after GetWCFServer, with no wait in between, even when
            ' the server process has only just been started.
            WCFClient = GetWCFServer(ServerWarSchon)
            AppServer = WCFClient.OpenConnection
            ' Unlike the other WCF calls, this branch registers the client process id whether or
            ' not the server was already running.
            AppServer.StartWaitForClientExit(Process.GetCurrentProcess.Id, ServerStellt)

            AktKennung = AppServer.PositionKennungEingabe(GAEBBieter, AktKennung)

            WCFClient.CloseConnection()

            Return True

        End If


    End Function

    ''' <summary>
    ''' Returns at once; the order is created on a background thread, so the caller gets no result
    ''' or error from this call.
    ''' </summary>
    Public Sub AuftragFuerKundeAnlegen(ByVal Kundennummer As Integer, Optional ByVal ZielStatus As Integer = 20, Optional ByVal ArtikelAusUGSÜbernehmen As Boolean = False, Optional ByVal AdrBauherr As Integer = 0, Optional ByVal AdrProjekt As Integer = 0, Optional ByVal AdrPostanschrift As Integer = 0)


        objBW = New ComponentModel.BackgroundWorker
        AddHandler objBW.DoWork, AddressOf CallAuftragFuerKundeAnlegen
        ' The array order must match the indices 0 to 5 read in CallAuftragFuerKundeAnlegen.
        objBW.RunWorkerAsync(New Object() {Kundennummer, ZielStatus, ArtikelAusUGSÜbernehmen, AdrBauherr, AdrProjekt, AdrPostanschrift})

    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread, not on the caller's thread.
    ''' </summary>
    Private Sub CallAuftragFuerKundeAnlegen(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim ServerWarSchon As Boolean = False
        Dim WCFClient As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService) = Nothing
        Dim AppServer As Datenzugriff.IProjektauftragService = Nothing
        Dim ServerStellt As Boolean = True

        WCFClient = GetWCFServer(ServerWarSchon)
        AppServer = WCFClient.OpenConnection
        ' The process id is registered only when this call had to start the server, so a server
        ' started here can watch for this client's exit.
        If Not ServerWarSchon Then AppServer.StartWaitForClientExit(Process.GetCurrentProcess.Id, ServerStellt)

        ' The Object arguments are passed to the typed service call, which Option Strict Off
        ' allows; the order is Kundennummer, ZielStatus, ArtikelAusUGSÜbernehmen, AdrBauherr,
        ' AdrProjekt, AdrPostanschrift.
        AppServer.AuftragFuerKundeAnlegen(e.Argument(0), e.Argument(1), e.Argument(2), e.Argument(3), e.Argument(4), e.Argument(5))

        WCFClient.CloseConnection()

        ' Releases the worker reference once the remote call and close are done.
        objBW = Nothing

    End Sub

    ''' <summary>
    ''' Same connect, register, call, close sequence as above, here for the resubmission check.
    ''' </summary>
    Public Sub CheckProjektRegieWiedervorlagen()
        Dim ServerWarSchon As Boolean = False
        Dim WCFClient As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService) = Nothing
        Dim AppServer As Datenzugriff.IProjektauftragService = Nothing
        Dim ServerStellt As Boolean = True

        WCFClient = GetWCFServer(ServerWarSchon)
        AppServer = WCFClient.OpenConnection
        If Not ServerWarSchon Then AppServer.StartWaitForClientExit(Process.GetCurrentProcess.Id, ServerStellt)

        AppServer.CheckWiedervorlagen

        WCFClient.CloseConnection()

    End Sub

    ''' <summary>
    ''' Same WCF sequence, passing source and document number to the server's SetZUGFeRDDateien.
    ''' </summary>
    Public Sub SetZUGFeRDDateien(ByVal Quelle As Integer, ByVal VorgangNr As String)
        Dim ServerWarSchon As Boolean = False
        Dim WCFClient As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService) = Nothing
        Dim AppServer As Datenzugriff.IProjektauftragService = Nothing
        Dim ServerStellt As Boolean = True

        WCFClient = GetWCFServer(ServerWarSchon)
        AppServer = WCFClient.OpenConnection
        If Not ServerWarSchon Then AppServer.StartWaitForClientExit(Process.GetCurrentProcess.Id, ServerStellt)

        AppServer.SetZUGFeRDDateien(Quelle, VorgangNr)

        WCFClient.CloseConnection()

    End Sub

    ''' <summary>
    ''' Same WCF sequence; the server opens the order given by AuftragNr.
    ''' </summary>
    Public Sub ShowProjektauftrag(ByVal AuftragNr As String)
        Dim ServerWarSchon As Boolean = False
        Dim WCFClient As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService) = Nothing
        Dim AppServer As Datenzugriff.IProjektauftragService = Nothing
        Dim ServerStellt As Boolean = True

        WCFClient = GetWCFServer(ServerWarSchon)
        AppServer = WCFClient.OpenConnection
        If Not ServerWarSchon Then AppServer.StartWaitForClientExit(Process.GetCurrentProcess.Id, ServerStellt)

        AppServer.ShowProjektauftrag(AuftragNr)

        WCFClient.CloseConnection()

    End Sub

    ''' <summary>
    ''' Same WCF sequence for opening the measurement app on the server side.
    ''' </summary>
    Public Sub ShowAufmassApp()
        Dim ServerWarSchon As Boolean = False
        Dim WCFClient As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService) = Nothing
        Dim AppServer As Datenzugriff.IProjektauftragService = Nothing
        Dim ServerStellt As Boolean = True

        WCFClient = GetWCFServer(ServerWarSchon)
        AppServer = WCFClient.OpenConnection
        If Not ServerWarSchon Then AppServer.StartWaitForClientExit(Process.GetCurrentProcess.Id, ServerStellt)

        AppServer.ShowAufmassApp()

        WCFClient.CloseConnection()

    End Sub
    ''' <summary>
    ''' Same WCF sequence; sends the order to the given recipient through the server.
    ''' </summary>
    Public Sub SendenAnAufmassApp(ByVal AuftragNr As String, ByVal Empfaenger As Integer)
        Dim ServerWarSchon As Boolean = False
        Dim WCFClient As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService) = Nothing
        Dim AppServer As Datenzugriff.IProjektauftragService = Nothing
        Dim ServerStellt As Boolean = True

        WCFClient = GetWCFServer(ServerWarSchon)
        AppServer = WCFClient.OpenConnection
        If Not ServerWarSchon Then AppServer.StartWaitForClientExit(Process.GetCurrentProcess.Id, ServerStellt)

        AppServer.SendenAnAufmassApp(AuftragNr, Empfaenger)

        WCFClient.CloseConnection()

    End Sub


    ''' <summary>
    ''' Works in-process: it sets the database connection, loads the order, takes the positions for
    ''' the status, finds the insert point and imports. Each stage reports failures in a message box
    ''' instead of throwing, and the order is disposed at the end.
    ''' </summary>
    Public Sub DoozerAuftragEinfuegen(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String, ByVal EinfügenVorLfdNummer As String, ByVal DoozerHKZ As String)

        Dim objAuftrag As Datenzugriff.clsProjektauftrag = Nothing
        Dim objPositionen As Datenzugriff.clsPositionCollection
        Dim objInsertPoint As Datenzugriff.clsBaseAuftragPosition

        Try
            ' A failure to set the connection string is ignored; the load below then shows any
            ' resulting error.
            Datenzugriff.clsVorgaben.SetDBConnectString(Basis.Datenbank.SqlConnect.GetConnectionString)
        Catch ex As Exception

        End Try
        Try
            objAuftrag = New Datenzugriff.clsProjektauftrag(AuftragNr, False)
        Catch ex As Exception
            MsgBox("Fehler bei Laden des Auftrags " & AuftragNr & ": " & ex.Message)
        End Try
        Try
            ' If loading the order failed, objAuftrag is still Nothing, and the exception raised
            ' here goes to the outer handler with the position-data message.
            objPositionen = objAuftrag.PositionenZuStatus(AuftragStatus, SonstKey, False)

            Try
                objInsertPoint = objPositionen.Item_LfdNummer(EinfügenVorLfdNummer)
            Catch ex As Exception
                ' An unknown sequence number leaves no insert point, and the import runs with
                ' Nothing in its place.
                objInsertPoint = Nothing

            End Try

            Try
                objPositionen.DoozerArtikelImportieren(DoozerHKZ, objInsertPoint, Nothing)
            Catch ex As Exception
                MsgBox("Fehler bei DoozerImport " & ex.Message)
            End Try
        Catch ex As Exception
            MsgBox("Fehler bei Laden der Positionsdaten " & ex.Message)

        End Try

        ' Disposal runs whether or not the import succeeded, because every failure above is
        ' caught.
        If objAuftrag IsNot Nothing Then objAuftrag.Dispose()
        objAuftrag = Nothing

    End Sub

    ''' <summary>
    ''' Merges positions that share an order number, using the variant sorted by HKZ and order
    ''' number, for the positions of the given status.
    ''' </summary>
    Public Sub PositionenZusammenfassenSortHKZBest(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)

        Dim objAuftrag As Datenzugriff.clsProjektauftrag

        objAuftrag = New Datenzugriff.clsProjektauftrag(AuftragNr, False)
        objAuftrag.PositionenZuStatus(AuftragStatus, SonstKey, False).GleicheBestellnummernZusammenfassen(Datenzugriff.clsBaseAuftragPositionCollection.TypGleicheBestNrZusammenfassenVariante.SortierungHKZBestNr)

    End Sub

    ''' <summary>
    ''' Both sides must use the same name; the launched server receives the same global ProgID
    ''' through /progid. For example, a ProgID of "7" gives "PJServices7".
    ''' </summary>
    Private Function CreateServiceName() As String
        Return "PJServices" & Basis.App.Globals.ProgID
    End Function


    ''' <summary>
    ''' Reports through ServerWarDa whether a server answered before any start attempt; callers use
    ''' it to decide about StartWaitForClientExit.
    ''' </summary>
    Private Function GetWCFServer(ByRef ServerWarDa As Boolean) As Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService)
        Dim WCFClient As New Basis.WPF.EvrovanWCFCommunication.Client(Of Quatero.Projektauftrag.Datenzugriff.IProjektauftragService)(CreateServiceName)

        'now check if server running
        ServerWarDa = WCFClient.CheckServerAvailable

        If Not ServerWarDa Then

            Dim sinfo As New ProcessStartInfo
            ' Shell execute starts the executable as an independent process.
            sinfo.UseShellExecute = True

            ' The server executable is expected in the same folder as this assembly.
            sinfo.FileName = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) & "\Quatero.Projektauftrag.PosBearbeitung.exe"
            ' Each option is wrapped in double quotes so that paths with spaces stay one argument;
            ' the user id and client number are integers and are passed unquoted.
            sinfo.Arguments = """/firma=" & Basis.Registry.RegistryStr.RegistryFirma & """ """ &
            "/lp=" & Basis.App.ProgPfad.LokalerPfad & """ """ &
            "/dp=" & Basis.App.ProgPfad.DatenPfad & """ """ &
            "/progid=" & Basis.App.Globals.ProgID & """ " &
            "/proguser=" & Basis.ZugriffRecht.GetCurrentUserID & " " &
            "/mandant=" & Basis.ZugriffRecht.GetCurrentMandant & " """ &
            "/progmde=" & NameMDE & """ """ &
            "/start=StartWCFServer"""
            ' Does not wait for the process or for the service to become reachable.
            Process.Start(sinfo)


        End If

        ' The client is returned even when no server was running, so it is already created before
        ' the server comes up.
        Return WCFClient
    End Function

    ''' <summary>
    ''' Passed to label processing in EmpfangenenErPLabelVerarbeiten; the service name and launch
    ''' arguments use the global ProgID instead.
    ''' </summary>
    Public Property ProgID As String

    Public Property Datenpfad As String

    Public Property LokalerPfad As String

    ''' <summary>
    ''' Passed to the launched server as /progmde.
    ''' </summary>
    Public Property NameMDE As String

    Public ReadOnly Property VersionNr As String
        Get
            Return "14.001"
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes the current user held by Basis.ZugriffRecht, the same value that
    ''' GetWCFServer sends as /proguser.
    ''' </summary>
    Public Property ProgUser() As Integer
        Get
            Return Basis.ZugriffRecht.GetCurrentUserID
        End Get
        Set(ByVal value As Integer)
            Basis.ZugriffRecht.CurrentUserId = value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the current client number held by Basis.ZugriffRecht, sent to the server as
    ''' /mandant.
    ''' </summary>
    Public Property Mandant() As Integer
        Get
            Return Basis.ZugriffRecht.GetCurrentMandant
        End Get
        Set(ByVal value As Integer)
            Basis.ZugriffRecht.CurrentMandant = value
        End Set
    End Property

    Public Property RegistryFirma() As String

    ''' <summary>
    ''' Delegates to clsAuftragLoeschen with the third argument fixed to True; the result comes from
    ''' there unchanged.
    ''' </summary>
    Public Function GutschriftLoeschen(ByVal AuftragNr As String, ByVal GutschriftNr As String) As Boolean

        Return Quatero.Projektauftrag.PosBearbeitungTools.clsAuftragLoeschen.GutschriftLoeschen(AuftragNr, GutschriftNr, True)

    End Function

    Public Function AbschlagrechnungLoeschen(ByVal AuftragNr As String, ByVal RechnungNr As String) As Boolean

        Return Quatero.Projektauftrag.PosBearbeitungTools.clsAuftragLoeschen.AbschlagrechnungLoeschen(AuftragNr, RechnungNr, True)


    End Function

    Public Function AuftragBuchungenLoeschen(ByVal AuftragNr As String) As Boolean

        Return Quatero.Projektauftrag.PosBearbeitungTools.clsAuftragLoeschen.AuftragBuchungenLoeschen(AuftragNr)

    End Function

    ''' <summary>
    ''' Shows a confirmation dialog for changing the project's address assignment and returns True
    ''' only when the user answers Yes; any other answer returns False.
    ''' </summary>
    Public Function AdrÄnderung(ByVal Quelle As Integer, ByVal AuftragNr As String, ByVal AdrNrAlt As Integer, ByVal AdrNrNeu As Integer) As Boolean
        Dim objCon As SqlClient.SqlConnection = Nothing
        Dim objAdrÄnderungBuchen As Debitoren.Allgemein.frmDebitorLoeschenFrage


        objCon = Basis.Datenbank.SqlConnect.GetSqlConNeu

        objAdrÄnderungBuchen = New Debitoren.Allgemein.frmDebitorLoeschenFrage
        objAdrÄnderungBuchen.SetInfoText("AUFTR_Del", 0, Quelle, "", AuftragNr, True, True, True, True, "Änderung der Adresszuordnung für das Projekt '" & AuftragNr & "'?" & vbCrLf & vbCrLf & "Buchungen...", True)
        objAdrÄnderungBuchen.ShowDialog()

        If objAdrÄnderungBuchen.Result = Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Appends ".0" to every integer that is followed by a character other than a dot, so SQL
    ''' Server computes in decimals. For example "7/2" becomes "7.0/2" and gives 3.5 instead of
    ''' integer division's 3. An integer at the very end keeps no ".0".
    ''' </summary>
    Public Function ErsteZahlToDezimal(ByVal S As String) As String

        '*** Wandelt alle Zahlen beginnend mit der erstens Zahl in ein Dezimalzahlformat um (1234 ==> 1234.0)

        Dim E As String = ""
        Dim i As Integer
        Dim Pos As Integer = 0
        Dim OldS As String = ""

        ' Spaces are removed first, so "1 + 2" is scanned as "1+2".
        S = Replace(S, " ", "")
        ' Repeats until nothing changes, so runs of signs collapse fully; "3---2" becomes "3+-2"
        ' and then "3-2".
        Do While OldS <> S
            OldS = S
            S = Replace(S, "--", "+")
            S = Replace(S, "++", "+")
            S = Replace(S, "+-", "-")
            S = Replace(S, "-+", "-")
        Loop

        For i = 1 To S.Length
            If InStr("0123456789", Mid(S, i, 1)) > 0 Then
                If Pos = 0 Then Pos = i
            Else
                If Pos > 0 Then
                    If Mid(S, i, 1) = "." Then
                        i = i + 1
                        Do While i <= S.Length AndAlso InStr("0123456789", Mid(S, i, 1)) > 0
                            i = i + 1
                        Loop
                        ' A number that already has a decimal part is copied unchanged, up to the
                        ' first character after its digits. The index then steps back so that this
                        ' character is handled on the next pass.
                        E = E & Mid(S, Pos, i - Pos)
                        i = i - 1
                    Else
                        ' Example "2*3": at "*" the digits "2" are copied as "2.0*", and the
                        ' result is "2.0*3".
                        E = E & Mid(S, Pos, i - Pos) & ".0" & Mid(S, i, 1)
                    End If
                    Pos = 0
                Else
                    E = E & Mid(S, i, 1)
                    If Mid(S, i, 1) = "." Then
                        ' A leading dot such as ".5" starts a fraction: the dot is kept and the
                        ' digits plus one following character are copied. ".5+1" therefore stays
                        ' ".5+1".
                        Pos = i
                        i = i + 1
                        Do While i <= S.Length AndAlso InStr("0123456789", Mid(S, i, 1)) > 0
                            i = i + 1
                        Loop
                        E = E & Mid(S, Pos + 1, i - Pos)
                        Pos = 0
                    End If
                End If
            End If
        Next i
        ' The trailing integer, if any, is copied without ".0".
        If Pos > 0 Then E = E & Mid(S, Pos, S.Length)

        Return E

    End Function

    Private objFP As Datenzugriff.clsFormelParser

    ''' <summary>
    ''' Turns decimal commas into dots, converts integers to decimals and lets the database compute
    ''' the expression. For example "7,5*2" becomes "7.5*2.0" and returns 15. Any query or
    ''' conversion error returns 0.
    ''' </summary>
    Public Function EvalREBFormel(ByVal Formel As String) As Double

        '*** Interpretiert die Formel und liefert den Wert als Ergebnis

        Dim C As String
        Dim Wert As String
        Dim DS As DataSet

        If objFP Is Nothing Then objFP = New Datenzugriff.clsFormelParser
        EvalREBFormel = 0

        '*** Punkte statt Kommas
        Formel = Replace(Formel, ",", ".")

        '*** Erste Zahl in Formel suchen. Erste Zahl in Formel umwandeln (1234 ==> 1234.0)
        C = ErsteZahlToDezimal(Formel)

        '*** SQL-Formel erzeugen ("Select ... from Select Wert = Formel"
        Try
            ' The expression is evaluated in a SELECT against table Anreden, so that table needs
            ' at least one row; an empty table makes Rows(0) throw and the method returns 0.
            DS = Basis.Datenbank.SqlConnect.OpenDataset("SELECT TOP 1 " & C & " AS Wert FROM Anreden")
            Wert = DS.Tables(0).Rows(0).Item("Wert")
        Catch ex As Exception
            Return 0
        End Try

        If CStr(Wert) <> "" Then
            ' The value is converted back to a string, so a culture-formatted comma is replaced
            ' first; Val only reads a dot as the decimal separator.
            Return Val(Replace(Wert, ",", "."))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Processes a received label for a project order when its origin is "P" or a direct-work order
    ''' when it is "R". Any other origin does nothing. After processing, an info form is filled with
    ''' the order number, description, salutation and search name.
    ''' </summary>
    Public Sub EmpfangenenErPLabelVerarbeiten(ByVal XMLString As String)

        Dim C As ProjektRegieauftrag.Basis.clsErPLabelVerarbeitung = Nothing
        Dim objAuftrag As Datenzugriff.clsProjektauftrag = Nothing
        Dim objRegieauftrag As Regieauftrag.Datenzugriff.clsRegieauftrag = Nothing


        If ProjektRegieauftrag.Basis.clsErPLabelVerarbeitung.ErPLabelHerkunftProg(XMLString) = "P" Then

            objAuftrag = New Datenzugriff.clsProjektauftrag
            objAuftrag.MehrereAngeboteMöglich = False

            ' The processor works on the new, empty order object, and the order data shown in the
            ' info text below is read from that object.
            C = New Datenzugriff.clsErPLabelVerarbeitung(objAuftrag)

        ElseIf ProjektRegieauftrag.Basis.clsErPLabelVerarbeitung.ErPLabelHerkunftProg(XMLString) = "R" Then

            objRegieauftrag = New Regieauftrag.Datenzugriff.clsRegieauftrag

            C = New Regieauftrag.Datenzugriff.clsErPLabelVerarbeitung(objRegieauftrag)


        End If

        If C IsNot Nothing Then

            Call C.EmpfangenenErPLabelVerarbeiten(ProgID, XMLString)

            If ProjektRegieauftrag.Basis.clsErPLabelVerarbeitung.ErPLabelHerkunftProg(XMLString) = "P" Then

                Dim F As New frmInfoErPLabelEmpfangen
                F.SetInfoText(C, "Projektauftrag", objAuftrag.AuftragNr & vbCrLf & objAuftrag.Projektbezeichnung & vbCrLf & objAuftrag.Adresse1.Anrede & " " & objAuftrag.Adresse1.Suchname)

            ElseIf ProjektRegieauftrag.Basis.clsErPLabelVerarbeitung.ErPLabelHerkunftProg(XMLString) = "R" Then

                Dim F As New frmInfoErPLabelEmpfangen
                F.SetInfoText(C, "Regieauftrag", objRegieauftrag.AuftragNr & vbCrLf & objRegieauftrag.Projektbezeichnung & vbCrLf & objRegieauftrag.Adresse1.Anrede & " " & objRegieauftrag.Adresse1.Suchname)

            End If

        End If

    End Sub
    Public Sub PositionenBearbeiten(ByVal AuftragNr As String, ByVal AuftragStatus As Integer, ByVal SonstKey As String)

    End Sub

    ''' <summary>
    ''' COM creation needs this public parameterless constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Try

        Catch ex As Exception

        End Try
    End Sub

#Region "IDisposable Support"

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag makes repeated Dispose calls a no-op.
        If Not Me.disposedValue Then
            If disposing Then
            End If

        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)


    End Sub

#End Region

End Class
