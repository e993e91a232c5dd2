' Exposes article functions of the application to a COM host: opening and showing article screens,
' searching articles, running price calculations, and starting separate tool windows. The host is
' expected to call init first, which fills the shared settings in App, RegistryStr, SQLConnect and
' clsDBConnect, and then setAccessObject, whose stored host object decides whether a missing tool
' process may be launched. Screen and search calls are handed straight to ArtikelConnect and
' ArtikelBase. Each tool method follows one sequence: build a WCF client for a named service,
' check whether a server answers, start the tool executable with command-line arguments if none
' does and a host object is set, then open the connection, register this process with the service,
' call the service's open method and close the client.
Option Explicit On

Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports LiBraS.Artikel.Datenzugriff
Imports BelleTra.Artikel
Imports BelleTra.Artikel.Allgemein
Imports BelleTra.Artikel.Daten
Imports BelleTra.Artikel.Tools
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.WPF.EvrovanWCFCommunication

''' <summary>
''' The three GUID constants below give the COM class, interface and event interface fixed
''' identities; COM clients bind to these values, so changing them breaks every client registered
''' against the old ones.
''' </summary>
<ComClass(InteropStart.ClassId, InteropStart.InterfaceId, InteropStart.EventsId)>
Public Class InteropStart
    Inherits Component

#Region " Component-Designer ist zur Unterstützung erforderlich "

    <DebuggerNonUserCode()>
    Public Sub New(container As IContainer)
        ' Chains to the parameterless constructor so InitializeComponent still runs; a null
        ' container is accepted and the component is then simply not added to any.
        MyClass.New()
        container?.Add(Me)
    End Sub

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component list
        ' throws; the list is touched only on an explicit dispose, not from finalization.
        Try
            If disposing Then
                components?.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <DebuggerStepThrough>
    Private Sub InitializeComponent()
        components = New Container()
    End Sub

#End Region

    ''' <summary>
    ''' Must stay identical to the values registered for COM, since callers locate the class through
    ''' them.
    ''' </summary>
    Public Const ClassId As String = "b82ae944-29c6-46b8-b7e6-e8f49c327b4c"
    Public Const InterfaceId As String = "88b64b4c-b6f3-41e6-919b-d45359179d5e"
    Public Const EventsId As String = "9b9cf0fb-12a0-4332-b192-91d505fe64ca"

    Public Sub OpenArtikel()
        ' Artikelmaske ohne Vorbelegung anzeigen

        ArtikelConnect.OpenArtikel()
    End Sub

    ''' <summary>
    ''' The process number is passed through unchanged so the article mask opens tied to that order
    ''' process.
    ''' </summary>
    Public Sub OpenArtikelWithDestBestVorgang(Vorgangnr As Long)
        ArtikelConnect.OpenArtikelWithDestBestVorgang(Vorgangnr)
    End Sub

    Public Function isLoadedArtikelMain() As Boolean
        Return ArtikelConnect.isLoadedArtikelMain()
    End Function

    ''' <summary>
    ''' Only the callback is handed on; ArtikelConnect calls it once an article has been created in
    ''' the opened mask.
    ''' </summary>
    Public Sub OpenArtikelAnlegen(ModulOption As Byte, ArtikelAngelegtCallback As DelArtikelAngelegt)
        ' ArtikelAnlegen (Kassenmodul)
        ArtikelConnect.OpenArtikelAnlegen(ArtikelAngelegtCallback)
    End Sub

    ''' <summary>
    ''' All three Show methods route through ArtikelConnect.ShowArtikel with the arguments (ident,
    ''' background flag, process number); 0 is passed where no order process applies.
    ''' </summary>
    Public Sub ShowArtikel(ArtikelIdent As Long)
        ArtikelConnect.ShowArtikel(ArtikelIdent, False, 0)
    End Sub

    Public Sub ShowArtikelDestBestVorgang(ArtikelIdent As Long, DestBestVorgangNr As Long)

        ArtikelConnect.ShowArtikel(ArtikelIdent, False, DestBestVorgangNr)
    End Sub

    ''' <summary>
    ''' Passing True as the second argument selects background display for the same article ident.
    ''' </summary>
    Public Sub ShowArtikelBackground(Artikelident As Long)
        ' Den App.Main als Background anzeigen OHNE Vorgewählte Artikelmaske
        ' für Kassenmodul

        ArtikelConnect.ShowArtikel(Artikelident, True, 0)
    End Sub

    ''' <summary>
    ''' NZ turns a null search term into an empty string so the search never receives Nothing; no
    ''' restriction is applied, the four flags are fixed, and the found ident is returned as Long.
    ''' </summary>
    Public Function ArtikelSuchenID(artSuchbegriff As String) As Long
        Return ArtikelBase.SuchenIdent(UtilString.NZ(artSuchbegriff, ""), EingrenzungSuche.Keine, False, False, True, False)
    End Function

    ''' <summary>
    ''' Unlike ArtikelSuchenID, the term is passed without the null substitution, and the article
    ''' number search is used instead of the ident search.
    ''' </summary>
    Public Function ArtikelSuchenNummer(Suchbegriff As String) As Long
        ' sucht im Artikelsuchfeld: ma1_artikelumsatz.artikel
        Return ArtikelBase.SuchenArtikelNummer(Suchbegriff, True)
    End Function

    ''' <summary>
    ''' Kept as a second entry point; it returns exactly what ArtikelSuchenID returns for the same
    ''' term.
    ''' </summary>
    Public Function ArtikelSuchen(Suchbegriff As String) As Long

        Return ArtikelSuchenID(Suchbegriff)
    End Function

    ''' <summary>
    ''' The old prices and VAT rate go in by value; the new list purchase, purchase and sale prices
    ''' come back through the ByRef parameters, and the Boolean result is whatever the calculation
    ''' dialog returns.
    ''' </summary>
    Public Function ArtikelVKKalkulierenGrosseMaske(ListenEKAlt As Double,
                                                    EKAlt As Double,
                                                    VKAlt As Double,
                                                    ByRef ListenEKNeu As Double,
                                                    ByRef EKNeu As Double,
                                                    ByRef VKNeu As Double,
                                                    MWSTSatz As Double,
                                                    UseRundungID As Integer) As Boolean
        ' Kalkuliert die Listen-/Einkaufs- und Verkaufspreise für ein Artikel

        Return ArtikelVKKalkulierenNonBook.OpenKalkulation(ListenEKAlt, EKAlt, VKAlt, ListenEKNeu, EKNeu, VKNeu, MWSTSatz, UseRundungID)
    End Function

    ''' <summary>
    ''' The Global qualifier is required because this method has the same name as the class
    ''' ArtikelVKKalkulieren; unqualified, the name would resolve to this method instead of the
    ''' class.
    ''' </summary>
    Public Function ArtikelVKKalkulieren(EKAlt As Double,
                                         VKAlt As Double,
                                         ByRef EKNeu As Double,
                                         ByRef VKNeu As Double,
                                         MWSTSatz As Double,
                                         UseRundungID As Integer) As Boolean
        ' Kalkuliert die Einkaufs- und Verkaufspreise für ein Artikel

        Return Global.BelleTra.Artikel.ArtikelVKKalkulieren.OpenKalkulation(EKAlt, VKAlt, EKNeu, VKNeu, MWSTSatz, UseRundungID)
    End Function

    ''' <summary>
    ''' Must run before the other members that read the shared settings, because it sets the data
    ''' path, the connection strings and then App.Init.
    ''' </summary>
    Public Sub init(Optional RegistryFirma As String = "dordeRel-Buch")
        App.Softwarehaus = 1
        ' An optional default only applies when the argument is omitted, so an explicitly passed
        ' empty string is replaced here as well.
        If RegistryFirma = "" Then RegistryFirma = "dordeRel-Buch"
        RegistryStr.RegistryFirma = RegistryFirma
        RegistryStr.RegistryFirma = RegistryFirma

        ' Takes only the directory of the configured database file: a setting such as
        ' D:\Daten\a.mdb gives D:\Daten, which the next step turns into D:\Daten\ so file names
        ' can be appended directly.
        Dim DataPfad As String = Path.GetDirectoryName(RegistryStr.GetSetting(RegistrySection.Datenbank, "DatenMDB"))
        If Right(DataPfad, 4).ToUpper <> ".MDB" Then
            If Right(DataPfad, 1) <> "\" Then DataPfad = DataPfad & "\"
        End If
        App.ProgPfad.DatenPfad = DataPfad
        ' The ODBC string from the registry is converted into an ADO connection string, and both
        ' connection holders receive the same value so they reach the same database.
        SQLConnect.ConnectionString = SqlHilf.GetSQLADOString(RegistryStr.GetSetting(RegistrySection.Datenbank, "ODBC_Connect"), False)
        clsDBConnect.ConnectString = SQLConnect.ConnectionString

        ' Runs last, after the data path and connection strings are in place.
        App.Init()
    End Sub

    Private Enum enum_ArtikelReturnType As Integer
        ID = 1
        Number = 2
    End Enum

    ''' <summary>
    ''' Visual styles are enabled on every call, before any form is shown; a Nothing argument leaves
    ''' a previously stored host object in place.
    ''' </summary>
    Public Sub setAccessObject(ByRef objAc As Object)
        Application.EnableVisualStyles()
        If Not objAc Is Nothing Then

            App.AccessApplication = objAc
        End If

    End Sub

    ''' <summary>
    ''' Returns the Boolean result of creating the article form types for printing.
    ''' </summary>
    Public Function ArtikelStatistik_CreateFormulartyp() As Boolean
        Return ArtikelDrucken.CreateArtikelFormulartypen()
    End Function

    ''' <summary>
    ''' The string is the endpoint name the client is built for.
    ''' </summary>
    Private Function GetZusammenschluss_Client() As Client(Of IArtikel_VerlagsZusammen_Service)
        Return New Client(Of IArtikel_VerlagsZusammen_Service)("VerlagsZusammenSchluesseMainService")
    End Function

    ''' <summary>
    ''' Opens the publisher-group window through its own service; if no server answers, the separate
    ''' editor executable is started first, but only when a host object has been set through
    ''' setAccessObject.
    ''' </summary>
    Public Sub OpenVerlagsZusammenSchlüsse()
        Try
            Dim objClient As Client(Of IArtikel_VerlagsZusammen_Service) = GetZusammenschluss_Client()
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As New ProcessStartInfo
                    Dim ProgTestPfad As String = App.ProgPfad.ProgrammMdePfad
                    ' The executable is looked for first under the program path's DLLs folder,
                    ' then under the application path's DLLs folder; the fixed path after that is
                    ' used without checking that it exists.
                    objprocstartinfo.FileName = UtilString.BackslashAnhängen(ProgTestPfad) & "DLLs\Belletra.Artikel.VerlagszusammenschlüsseBearbeiten.exe"

                    If Not File.Exists(objprocstartinfo.FileName) Then
                        objprocstartinfo.FileName = UtilString.BackslashAnhängen(App.ProgPfad.AnwendungsPfad) & "DLLs\Belletra.Artikel.VerlagszusammenschlüsseBearbeiten.exe"
                        If Not File.Exists(objprocstartinfo.FileName) Then
                            objprocstartinfo.FileName = "C:\belletra.net\DLLs-Finisch\Belletra.Artikel.VerlagszusammenschlüsseBearbeiten.exe"
                        End If
                    End If

                    ' An empty firm name is replaced with a default and written back to
                    ' RegistryStr, so later calls in this process also see that default.
                    If UtilString.IsStringLeer(RegistryStr.RegistryFirma) Then RegistryStr.RegistryFirma = "DORDEREL-Buch"
                    Dim Firma As String = RegistryStr.RegistryFirma
                    Dim CurrentUserID As Integer = ZugriffRecht.GetCurrentUserID
                    Dim DBName As String = App.ProgPfad.AnwendungsPfad_MitDateiName
                    'append the arguments to the process data structure
                    objprocstartinfo.Arguments = "/firma=" & Firma & " /CurrentUserID=" & CurrentUserID & " /DBName=""" & DBName & """"
                    objprocstartinfo.Arguments &= " /Softwarehaus=1"
                    'open a new process
                    Process.Start(objprocstartinfo)
                Else
                    ' Without a host object no process is launched and the method leaves before
                    ' any connection is opened.
                    MsgBox("Diese Statistik Funktion können Sie nur in Verbindung mit der LiBraS Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikel_VerlagsZusammen_Service = objClient.OpenConnection()
            ' Only when the tool was started by this call is this process's id handed to the
            ' service through StartWaitForClientExit.
            If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

            RPS.OpenVerlagsZusammenSchlussMain()

            objClient.CloseConnection()

        Catch ex As Exception
            ' Any failure, including a service that cannot be reached, ends in a message box with
            ' the full exception text; nothing is rethrown to the COM caller.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The name of the enum member is used as the endpoint name, so renaming a member changes which
    ''' endpoint the client looks for.
    ''' </summary>
    Private Function GetArtikelToolsClient(Servicename As MainServiceProvider.ArtikelToolsServiceName) As Client(Of IArtikelToolsService)
        Return New Client(Of IArtikelToolsService)(Servicename.ToString)
    End Function

    ''' <summary>
    ''' Follows the same sequence as OpenVerlagsZusammenSchlüsse, but launches the shared tools
    ''' executable; the appended switch tells that executable which function to start.
    ''' </summary>
    Public Sub OpenIsbnStapel()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.IsbnStapel)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ISBNSTAPEL"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese ISBN Stapel Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            ' If OpenConnection yields Nothing the service calls are skipped, but CloseConnection
            ' still runs.
            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenIsbnStapelMain()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence with the /GELBESEITEN switch and the GelbeSeiten service name.
    ''' </summary>
    Public Sub OpenGelbeSeiten()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.GelbeSeiten)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /GELBESEITEN"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese Gelben Seiten können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenGelbeSeitenMain()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence with the /BUECHERTISCH switch and the Buechertisch service name.
    ''' </summary>
    Public Sub OpenBüchertisch()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Buechertisch)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /BUECHERTISCH"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Das Büchertischmodul können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenBuechertischMain()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence with the /DIVERSELISTEN switch and the DiverseListen service name.
    ''' </summary>
    Public Sub OpenDiverseListen()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.DiverseListen)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /DIVERSELISTEN"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Die Diverse Listen Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenDiverseListenMain()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses its own service name and the /ARTIKELUPDATE switch, and opens the article-update
    ''' variant of the lists window.
    ''' </summary>
    Public Sub OpenDiverseListenArtikelUpdate()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.DiverseListenArtikelUpdate)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ARTIKELUPDATE"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Die Diverse Listen Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenDiverseListenMainArtikelUpdate()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence with the /INVENTURMODUL switch and the Inventur service name.
    ''' </summary>
    Public Sub OpenInventurmodul()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Inventur)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /INVENTURMODUL"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese Inventur Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenInventurModulMain()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the pick-up shelf window unfiltered; the three filtered variants below use the same
    ''' service and switch and differ only in the service call that applies the filter.
    ''' </summary>
    Public Sub OpenAbholfachPflege()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Abholfachpflege)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ABHOLFACHPFLEGE"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Die Abholfachpflege können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenAbholfachPflegeMain()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The article ident arrives as a String and is passed to the service unchanged.
    ''' </summary>
    Public Sub OpenAbholfachPflegeFilteredByArtikelIdent(artikelIdent As String)
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Abholfachpflege)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ABHOLFACHPFLEGE"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Die Abholfachpflege Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenAbholfachPflegeFilteredByArtikelIdent(artikelIdent)
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The customer number is passed as the customer address number filter.
    ''' </summary>
    Public Sub OpenAbholfachPflegeByKundenNr(kundenNr As String)
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Abholfachpflege)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ABHOLFACHPFLEGE"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Die Abholfachpflege Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenAbholfachPflegeFilteredByKundenAdressNr(kundenNr)
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The reservation number is passed unchanged to the reservation number filter.
    ''' </summary>
    Public Sub OpenAbholfachPflegeByReservierungsNr(reservierungsNummer As String)
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Abholfachpflege)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ABHOLFACHPFLEGE"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Die Abholfachpflege Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenAbholfachPflegeFilteredByReservierungsNummer(reservierungsNummer)
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The process number is passed to the reservation process filter.
    ''' </summary>
    Public Sub OpenAbholfachFilteredByReservierungsVorgangNr(vorgangNr As String)
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Abholfachpflege)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ABHOLFACHPFLEGE"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese Inventur Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenAbholfachPflegeFilteredByResVorgangNr(vorgangNr)
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence with the /DISPOSITIONSHILFE switch and the Dispositionshilfe service name.
    ''' </summary>
    Public Sub OpenDispositionshilfe()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.Dispositionshilfe)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /DISPOSITIONSHILFE"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese Dispositionshilfe Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                ' Here the process id is registered whenever a connection exists, whether or not
                ' the tool was started by this call.
                RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenDispositionshilfeMain()
            End If
            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence with the /ELSVERARBEITUNG switch, followed by a wait for the tool's
    ''' initialisation.
    ''' </summary>
    Public Sub OpenBarsortimentELSVerarbeitung()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.ELSVerarbeitung)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /ELSVERARBEITUNG"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese Dispositionshilfe Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenBarsortimentELSVerarbeitungMain()
                ' Blocks the calling thread, polling every 100 ms, until the service reports its
                ' initialisation as finished; there is no time limit, so the client stays open
                ' until then.
                While Not RPS.OpenBarsortimentELSVerarbeitungInitAbgeschlossen()
                    Threading.Thread.Sleep(100)
                End While
            End If
            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence with the /VERWEILDAUERARTIKEL switch; as in the two methods above, the process
    ''' id is registered whenever a connection exists.
    ''' </summary>
    Public Sub OpenVerweildauerArtikel()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.VerweildauerArtikel)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /VERWEILDAUERARTIKEL"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese VerweildauerArtikel Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenVerweildauerArtikelMain()
            End If
            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the start information for the shared tools executable with the same path fallback and
    ''' base arguments as the publisher-group launcher; callers append their function switch with a
    ''' leading space.
    ''' </summary>
    Private Function getArtikelToolsProcInfo() As ProcessStartInfo
        Dim objprocstartinfo As New ProcessStartInfo
        Dim ProgTestPfad As String = App.ProgPfad.ProgrammMdePfad
        objprocstartinfo.FileName = UtilString.BackslashAnhängen(ProgTestPfad) & "DLLs\Belletra.Artikel.Tools.exe"

        If Not File.Exists(objprocstartinfo.FileName) Then
            objprocstartinfo.FileName = UtilString.BackslashAnhängen(App.ProgPfad.AnwendungsPfad) & "DLLs\Belletra.Artikel.Tools.exe"
            If Not File.Exists(objprocstartinfo.FileName) Then
                objprocstartinfo.FileName = "C:\belletra.net\DLLs-Finisch\Belletra.Artikel.Tools.exe"
            End If
        End If

        ' Writes a default firm name back to RegistryStr when it is empty, so the launched tool
        ' and later calls receive a non-empty firm.
        If UtilString.IsStringLeer(RegistryStr.RegistryFirma) Then RegistryStr.RegistryFirma = "DORDEREL-Buch"
        Dim Firma As String = RegistryStr.RegistryFirma
        Dim CurrentUserID As Integer = ZugriffRecht.GetCurrentUserID
        Dim DBName As String = App.ProgPfad.AnwendungsPfad_MitDateiName
        'append the arguments to the process data structure
        objprocstartinfo.Arguments = "/firma=" & Firma & " /CurrentUserID=" & CurrentUserID & " /DBName=""" & DBName & """"
        objprocstartinfo.Arguments &= " /Softwarehaus=1"

        Return objprocstartinfo
    End Function

    ''' <summary>
    ''' Uses the TeilbestandsErfassung service name and switch to open the permanent inventory
    ''' capture window.
    ''' </summary>
    Public Sub OpenPermanentInventurErfassen()
        Try
            Dim objClient As Client(Of IArtikelToolsService) = GetArtikelToolsClient(MainServiceProvider.ArtikelToolsServiceName.TeilbestandsErfassung)
            Dim WcfServeAvailable As Boolean = objClient.CheckServerAvailable()

            If Not WcfServeAvailable Then
                If Not App.AccessApplication Is Nothing Then
                    Dim objprocstartinfo As ProcessStartInfo = getArtikelToolsProcInfo()
                    objprocstartinfo.Arguments &= " /TEILBESTANDSERFASSUNG"
                    Process.Start(objprocstartinfo)
                Else
                    MsgBox("Diese Inventur Funktion können Sie nur in Verbindung mit der Belletra Access Version verwenden!")
                    Exit Sub
                End If
            End If

            Dim RPS As IArtikelToolsService = objClient.OpenConnection()

            If Not RPS Is Nothing Then
                If Not WcfServeAvailable Then RPS.StartWaitForClientExit(Process.GetCurrentProcess.Id, True)

                RPS.OpenPermanentInventurErfassungMain()
            End If

            objClient.CloseConnection()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
