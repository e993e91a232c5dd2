' STAND-IN for the maker's article tools programs Belletra.Artikel.Tools.exe and
' Belletra.Artikel.VerlagszusammenschlüsseBearbeiten.exe (other programs, not in the files), which
' 007's InteropStart starts from DLLs\ and calls over their WCF contracts. It opens no window: it
' serves the contract under the service name that its start switch chooses (the publisher groups
' tool, started under that file name, serves VerlagsZusammenSchluesseMainService), records each
' call as a line "service<TAB>operation<TAB>arguments" in %LOCALAPPDATA%\Belletra.Artikel.Tools\Aufrufe.txt
' and ends when its client has ended or asks it to close.
Imports BelleTra.Artikel.Tools
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

Public Module ArtikelTools

    Public ClientProzess As Integer
    Public Beendet As Boolean
    Private ServiceName As String

    Public Function Main(ByVal Args() As String) As Integer
        ' Started by a path with backslashes (DLLs\...), Mono takes the folder above as the
        ' program's folder: its libraries are looked for beside the program.
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e) As Reflection.Assembly
                Dim strDatei = IO.Path.Combine(IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, "/"c)), New Reflection.AssemblyName(e.Name).Name & ".dll")
                Return If(IO.File.Exists(strDatei), Reflection.Assembly.LoadFrom(strDatei), Nothing)
            End Function
        Return Starten(Args)
    End Function

    Private Function Starten(ByVal Args() As String) As Integer
        Dim Schalter As New Dictionary(Of String, MainServiceProvider.ArtikelToolsServiceName)(StringComparer.OrdinalIgnoreCase) From {
            {"/ISBNSTAPEL", MainServiceProvider.ArtikelToolsServiceName.IsbnStapel},
            {"/GELBESEITEN", MainServiceProvider.ArtikelToolsServiceName.GelbeSeiten},
            {"/BUECHERTISCH", MainServiceProvider.ArtikelToolsServiceName.Buechertisch},
            {"/DIVERSELISTEN", MainServiceProvider.ArtikelToolsServiceName.DiverseListen},
            {"/ARTIKELUPDATE", MainServiceProvider.ArtikelToolsServiceName.DiverseListenArtikelUpdate},
            {"/INVENTURMODUL", MainServiceProvider.ArtikelToolsServiceName.Inventur},
            {"/ABHOLFACHPFLEGE", MainServiceProvider.ArtikelToolsServiceName.Abholfachpflege},
            {"/DISPOSITIONSHILFE", MainServiceProvider.ArtikelToolsServiceName.Dispositionshilfe},
            {"/ELSVERARBEITUNG", MainServiceProvider.ArtikelToolsServiceName.ELSVerarbeitung},
            {"/VERWEILDAUERARTIKEL", MainServiceProvider.ArtikelToolsServiceName.VerweildauerArtikel},
            {"/TEILBESTANDSERFASSUNG", MainServiceProvider.ArtikelToolsServiceName.TeilbestandsErfassung}}
        For Each strArg In Args
            If strArg.StartsWith("/firma=", StringComparison.OrdinalIgnoreCase) Then Quatero.Basis.Registry.RegistryStr.RegistryFirma = strArg.Substring(7)
            If Schalter.ContainsKey(strArg) Then ServiceName = Schalter(strArg).ToString
        Next
        Dim objServer As Object
        If IO.Path.GetFileName(Reflection.Assembly.GetEntryAssembly.Location.Replace("\"c, "/"c)).StartsWith("Belletra.Artikel.Verlagszusammenschl", StringComparison.OrdinalIgnoreCase) Then
            ServiceName = "VerlagsZusammenSchluesseMainService"
            objServer = New Server(Of IArtikel_VerlagsZusammen_Service)(ServiceName, GetType(ToolsService))
        ElseIf ServiceName IsNot Nothing Then
            objServer = New Server(Of IArtikelToolsService)(ServiceName, GetType(ToolsService))
        Else
            Console.Error.WriteLine("Belletra.Artikel.Tools: no tool switch (" & String.Join(" ", Schalter.Keys) & ")")
            Return 2
        End If
        If Not objServer.Start() Then Return 1
        Do Until Beendet OrElse (ClientProzess <> 0 AndAlso Not Process.GetProcesses.Any(Function(p) p.Id = ClientProzess))
            Threading.Thread.Sleep(500)
        Loop
        objServer.Stop()
        Return 0
    End Function

    Public Sub Aufzeichnen(ByVal Operation As String, ByVal ParamArray Argumente() As Object)
        Dim strPfad = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Belletra.Artikel.Tools")
        IO.Directory.CreateDirectory(strPfad)
        SyncLock GetType(ToolsService)
            IO.File.AppendAllText(IO.Path.Combine(strPfad, "Aufrufe.txt"), ServiceName & vbTab & Operation & vbTab & String.Join(" ", Argumente) & vbLf)
        End SyncLock
    End Sub

End Module

''' <summary>Both contracts: each call is recorded; the ELS processing reports its start as done.</summary>
Public Class ToolsService
    Inherits BaseServiceType
    Implements IArtikelToolsService, IArtikel_VerlagsZusammen_Service, BaseServiceContract

    ''' <summary>The tool ends once this client process has ended.</summary>
    Public Shadows Sub StartWaitForClientExit(ByVal ClientProcessId As Integer, Optional ByVal CloseServerByClientDisconnect As Boolean = True) Implements BaseServiceContract.StartWaitForClientExit
        If CloseServerByClientDisconnect Then ClientProzess = ClientProcessId
    End Sub

    Public Shadows Function CloseServer() As Boolean Implements BaseServiceContract.CloseServer
        Beendet = True
        Return True
    End Function

    Public Sub OpenIsbnStapelMain() Implements IArtikelToolsService.OpenIsbnStapelMain
        Aufzeichnen("OpenIsbnStapelMain")
    End Sub
    Public Sub OpenGelbeSeitenMain() Implements IArtikelToolsService.OpenGelbeSeitenMain
        Aufzeichnen("OpenGelbeSeitenMain")
    End Sub
    Public Sub OpenBuechertischMain() Implements IArtikelToolsService.OpenBuechertischMain
        Aufzeichnen("OpenBuechertischMain")
    End Sub
    Public Sub OpenDiverseListenMain() Implements IArtikelToolsService.OpenDiverseListenMain
        Aufzeichnen("OpenDiverseListenMain")
    End Sub
    Public Sub OpenDiverseListenMainArtikelUpdate() Implements IArtikelToolsService.OpenDiverseListenMainArtikelUpdate
        Aufzeichnen("OpenDiverseListenMainArtikelUpdate")
    End Sub
    Public Sub OpenInventurModulMain() Implements IArtikelToolsService.OpenInventurModulMain
        Aufzeichnen("OpenInventurModulMain")
    End Sub
    Public Sub OpenAbholfachPflegeMain() Implements IArtikelToolsService.OpenAbholfachPflegeMain
        Aufzeichnen("OpenAbholfachPflegeMain")
    End Sub
    Public Sub OpenAbholfachPflegeFilteredByArtikelIdent(ByVal artikelIdent As String) Implements IArtikelToolsService.OpenAbholfachPflegeFilteredByArtikelIdent
        Aufzeichnen("OpenAbholfachPflegeFilteredByArtikelIdent", artikelIdent)
    End Sub
    Public Sub OpenAbholfachPflegeFilteredByKundenAdressNr(ByVal kundenNr As String) Implements IArtikelToolsService.OpenAbholfachPflegeFilteredByKundenAdressNr
        Aufzeichnen("OpenAbholfachPflegeFilteredByKundenAdressNr", kundenNr)
    End Sub
    Public Sub OpenAbholfachPflegeFilteredByReservierungsNummer(ByVal reservierungsNummer As String) Implements IArtikelToolsService.OpenAbholfachPflegeFilteredByReservierungsNummer
        Aufzeichnen("OpenAbholfachPflegeFilteredByReservierungsNummer", reservierungsNummer)
    End Sub
    Public Sub OpenAbholfachPflegeFilteredByResVorgangNr(ByVal vorgangNr As String) Implements IArtikelToolsService.OpenAbholfachPflegeFilteredByResVorgangNr
        Aufzeichnen("OpenAbholfachPflegeFilteredByResVorgangNr", vorgangNr)
    End Sub
    Public Sub OpenDispositionshilfeMain() Implements IArtikelToolsService.OpenDispositionshilfeMain
        Aufzeichnen("OpenDispositionshilfeMain")
    End Sub
    Public Sub OpenBarsortimentELSVerarbeitungMain() Implements IArtikelToolsService.OpenBarsortimentELSVerarbeitungMain
        Aufzeichnen("OpenBarsortimentELSVerarbeitungMain")
    End Sub
    Public Function OpenBarsortimentELSVerarbeitungInitAbgeschlossen() As Boolean Implements IArtikelToolsService.OpenBarsortimentELSVerarbeitungInitAbgeschlossen
        Aufzeichnen("OpenBarsortimentELSVerarbeitungInitAbgeschlossen")
        Return True
    End Function
    Public Sub OpenVerweildauerArtikelMain() Implements IArtikelToolsService.OpenVerweildauerArtikelMain
        Aufzeichnen("OpenVerweildauerArtikelMain")
    End Sub
    Public Sub OpenPermanentInventurErfassungMain() Implements IArtikelToolsService.OpenPermanentInventurErfassungMain
        Aufzeichnen("OpenPermanentInventurErfassungMain")
    End Sub
    Public Sub OpenVerlagsZusammenSchlussMain() Implements IArtikel_VerlagsZusammen_Service.OpenVerlagsZusammenSchlussMain
        Aufzeichnen("OpenVerlagsZusammenSchlussMain")
    End Sub

End Class
