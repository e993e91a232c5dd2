Imports System.Windows
Imports Quatero.Basis
Imports Quatero.Basis.WPF.EvrovanWCFCommunication
Imports Quatero.Projektauftrag.Datenzugriff

''' <summary>
''' The start of the positions program. 069's AccessAufrufe starts it beside its dll with /firma=
''' /lp= /dp= /progid= /proguser= /mandant= /progmde= /start=StartWCFServer; it then serves
''' IProjektauftragService under "PJServices" &amp; ProgID until a client closes the server
''' (BaseServiceType.CloseServer shuts the dispatcher down).
''' </summary>
Public Module Start

    Public Property ProgID As String
    Public Property NameMDE As String

    <STAThread>
    Public Sub Main(ByVal Args() As String)
        Dim strStart As String = ""

        ' /firma= and the program mode are read by ProgInit, the rest here.
        Call New ProgInit(Environment.GetCommandLineArgs).InitModulEigeneExe()
        For Each strArg In Args
            Dim i = strArg.IndexOf("="c)
            If i < 0 Then Continue For
            Dim strWert = strArg.Substring(i + 1)
            Select Case strArg.Substring(0, i + 1).ToLower
                Case "/lp=" : App.ProgPfad.LokalerPfad = strWert
                Case "/dp=" : App.ProgPfad.DatenPfad = strWert
                Case "/progid=" : ProgID = strWert
                Case "/proguser=" : ZugriffRecht.CurrentUserId = CInt(strWert)
                Case "/mandant=" : ZugriffRecht.CurrentMandant = CInt(strWert)
                Case "/progmde=" : NameMDE = strWert
                Case "/start=" : strStart = strWert
            End Select
        Next

        If strStart = "StartWCFServer" Then
            ' The host opens on the dispatcher's thread, so the calls (and the windows they open)
            ' run there.
            Dim objApp As New Application With {.ShutdownMode = ShutdownMode.OnExplicitShutdown}
            Dim objServer As Server(Of IProjektauftragService) = Nothing
            AddHandler objApp.Startup, Sub()
                                           objServer = StartWCFServer()
                                           If objServer Is Nothing Then objApp.Shutdown()
                                       End Sub
            objApp.Run()
            If objServer IsNot Nothing Then objServer.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Serves IProjektauftragService through MainServiceProvider under the name 069 looks for;
    ''' Nothing when the host can't be opened.
    ''' </summary>
    Public Function StartWCFServer() As Server(Of IProjektauftragService)
        Dim objServer As New Server(Of IProjektauftragService)("PJServices" & If(String.IsNullOrEmpty(ProgID), App.Globals.ProgID, ProgID), GetType(MainServiceProvider))
        Return If(objServer.Start, objServer, Nothing)
    End Function

End Module
