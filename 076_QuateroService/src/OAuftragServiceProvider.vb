' Uploads locally prepared master data to a web service in zipped JSON parts, and also lists and
' resets devices on that service. The constructor loads settings from the database, prepares a
' temporary folder and logs in, and StartUploads runs only if that login step succeeded.
' StartUploads gets all record lists from KDAustauschJsonProvider, then uploads them one category
' at a time in a fixed order. UploadDaten splits a category into chunks, GetJsonFileZipped turns
' each chunk into zip bytes, and OAuftragPostStammdaten posts each part. A cancellation token is
' checked between steps, and every message goes both to the program log and to an optional
' callback.
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.WebserviceClient
Imports Quatero.WebserviceClient.OAuftrag
Imports Quatero.WebserviceClient.OAuftrag.Models
Imports Quatero.Basis.ProgLog.Wichtigkeit
Imports Quatero.Kundendienst.Allgemein.Json
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen
Imports System.IO
Imports System.Runtime.Serialization.Json
Imports Ionic.Zip
Imports Quatero.Basis.App
Imports System.Threading

Public Class OAuftragServiceProvider

    ''' <summary>
    ''' If this is never set, it holds the default token, which never reports cancellation.
    ''' </summary>
    Property CancelToken As CancellationToken

    Private _ClientOAuftrag As OAuftragClient

    Private _VorgabeDebugTempFiles As Boolean
    Private _VorgabeAnzahlProFile As Integer
    Private _VorgabeEvrovanKdNr As Integer
    Private _VorgabeWsUsername As String
    Private _VorgabeWsPassword As String

    Private _FilesTempPath As String
    Private _LogCallback As DelLog
    Private _InitOK As Boolean
    Private _VerarbeitungAbgebrochen As Boolean

    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(EvrovanServerNr As Integer?)
        Me.New(EvrovanServerNr, Nothing)
    End Sub

    Public Sub New(EvrovanServerNr As Integer?, WsUsername As String, WsPassword As String)
        Me.New(EvrovanServerNr, WsUsername, WsPassword, Nothing)
    End Sub

    Public Sub New(EvrovanServerNr As Integer?, LogCallback As DelLog)
        Me.New(EvrovanServerNr, Nothing, Nothing, LogCallback)
    End Sub

    ''' <summary>
    ''' Settings are loaded first because the login needs the customer number and the credentials.
    ''' Any exception is logged and leaves _InitOK False, so StartUploads will refuse to run.
    ''' </summary>
    Public Sub New(EvrovanServerNr As Integer?, WsUsername As String, WsPassword As String, LogCallback As DelLog)
        Try
            _VorgabeWsUsername = WsUsername
            _VorgabeWsPassword = WsPassword
            _LogCallback = LogCallback

            InitVorgaben()
            InitTempPath()
            _InitOK = InitOAuftragClient(EvrovanServerNr)
        Catch ex As Exception
            Log("Fehler bei Initialisierung", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Username and password passed to the constructor win over the database values. Database
    ''' values are read only when the argument is Nothing. The chunk size defaults to 3000 records
    ''' per file.
    ''' </summary>
    Private Sub InitVorgaben()
        Log("Lade Einstellungen...")
        Using Con As New SqlConnection(SqlConnect.GetConnectionString)
            Con.Open()
            Dim vorgabeBool As New VorgabeBool(Con)
            Dim vorgabeInt As New VorgabeInt(Con)
            Dim vorgabeStr As New VorgabeStr(Con)

            _VorgabeDebugTempFiles = vorgabeBool.GetVorgabewertFromDb("WsStammdaten_DebugTempFiles", False)
            _VorgabeAnzahlProFile = vorgabeInt.GetVorgabewertFromDb("WsStammdaten_AnzahlProFile", 3000)
            _VorgabeEvrovanKdNr = vorgabeInt.GetVorgabewertFromDb("EvrovanKundenNr", -1)

            If _VorgabeWsUsername Is Nothing Then
                _VorgabeWsUsername = vorgabeStr.GetVorgabewertFromDb("Warenkorb_Benutzer", "EmptyUser")
            End If
            If _VorgabeWsPassword Is Nothing Then _VorgabeWsPassword = vorgabeStr.GetVorgabewertFromDb("Warenkorb_Passwort", "EmptyPwd")
            Con.Close()
        End Using
        Log("Einstellungen erfolgreich geladen.")
    End Sub

    ''' <summary>
    ''' The folder sits under the program's local path, and a trailing backslash is ensured before
    ''' the folder name is appended. It is created on first use and then reused for every temporary
    ''' JSON and zip file.
    ''' </summary>
    Private Sub InitTempPath()
        Log("Initialisiere temporären Pfad...")
        _FilesTempPath = UtilString.BackslashAnhängen(App.ProgPfad.LokalerPfad) & "StammdatenUploadTmp\"
        Log($"Temporärer Pfad: '{_FilesTempPath}'")
        If Not Directory.Exists(_FilesTempPath) Then
            Log($"Pfad {_FilesTempPath} wird angelegt...")
            Directory.CreateDirectory(_FilesTempPath)
        End If
        Log("Initialisiere temporären Pfad fertig.")
    End Sub

    ''' <summary>
    ''' Without a server number, the client's parameterless constructor is used.
    ''' </summary>
    Private Function InitOAuftragClient(EvrovanServerNr As Integer?) As Boolean
        If EvrovanServerNr Is Nothing Then
            _ClientOAuftrag = New OAuftragClient()
        Else
            _ClientOAuftrag = New OAuftragClient(EvrovanServerNr)
        End If

        Log("Starte Login...")
        Dim res = _ClientOAuftrag.Login(New AuthUser With {
                                            .Version = App.Globals.ProgrammVersion,
                                            .EvrovanKdNr = _VorgabeEvrovanKdNr,
                                            .UserName = _VorgabeWsUsername,
                                            .Password = _VorgabeWsPassword})

        ' Initialization fails only when a result comes back with ok set to False. In that case
        ' the service's message is logged as critical.
        If res IsNot Nothing AndAlso res.ok = False Then
            Log("Problem beim OAuftrag-Webservice Login", kritisch)
            Log(res?.message, kritisch)
            Return False
        End If

        Log("Login erfolgreich.")
        Return True
    End Function

    ''' <summary>
    ''' On cancellation, this sets the flag, logs the event and throws OperationCanceledException.
    ''' StartUploads catches that exception and ends quietly. It is also handed to the JSON provider
    ''' as a callback so that the provider can check for cancellation during preparation.
    ''' </summary>
    Private Function CheckCanceled() As Boolean
        If _CancelToken.IsCancellationRequested Then
            _VerarbeitungAbgebrochen = True
            Log("Verarbeitung wurde durch den Benutzer abgebrochen.", unkritisch)
            _CancelToken.ThrowIfCancellationRequested()
        End If
        Return _VerarbeitungAbgebrochen
    End Function

    Public Sub StartUploads()
        Try
            If _InitOK = False Then
                Log("Verarbeitung NICHT gestartet => Initialisierung war nicht erfolgreich", kritisch)
                Exit Sub
            End If

            Dim swGesamt As New Stopwatch
            swGesamt.Start()

            Log("Starte lokale Datenaufbereitung...")
            Dim json As New KDAustauschJsonProvider(AddressOf Log)
            json.CheckCanceledCallback = AddressOf CheckCanceled
            ' Collects every category in one call, together with how long each category took to
            ' prepare.
            Dim res = json.GetStammdaten()
            If CheckCanceled() Then
                Exit Sub
            End If
            Log(GetTimeSpanString(res.WorkDuration.Adressen) & "Adressen: " & res.Adressen?.Count)
            Log(GetTimeSpanString(res.WorkDuration.AdressenHistorien) & "AdressenHistorien: " & res.AdressenHistorien?.Count)
            Log(GetTimeSpanString(res.WorkDuration.Ausstattungen) & "AusstattungenStrukturen: " & res.AusstattungenMakros?.Count)
            Log(GetTimeSpanString(res.WorkDuration.AusstattungenHistorien) & "Ausstattungen: " & res.Ausstattungen?.Count)
            Log(GetTimeSpanString(res.WorkDuration.Brennstoffe) & "AusstattungenHistorien: " & res.AusstattungenHistorien?.Count)
            Log(GetTimeSpanString(res.WorkDuration.MesswerteMakros) & "Brennstoffe: " & res.Brennstoffe?.Count)
            Log(GetTimeSpanString(res.WorkDuration.Messwerte) & "MesswerteMakros: " & res.MesswerteMakros?.Count)
            Log(GetTimeSpanString(res.WorkDuration.Adressen) & "Messwerte: " & res.Messwerte?.Count)
            Log("Lokale Datenaufbereitung fertig.")

            If CheckCanceled() Then
                Exit Sub
            End If
            Log("Starte Uploads...")
            ' The categories upload in sequence, and each one starts only if the previous one
            ' succeeded. After the first failure, the remaining categories are skipped.
            Dim ok = UploadDaten("Adressen", StammTyp.Adressen, res.Adressen)
            If ok Then ok = UploadDaten("AdressenHistorien", StammTyp.Adressen_Historien, res.AdressenHistorien)
            If ok Then ok = UploadDaten("AusstattungenStrukturen", StammTyp.Ausstattungen_Strukturen, res.AusstattungenMakros)
            If ok Then ok = UploadDaten("Ausstattungen", StammTyp.Ausstattungsliste, res.Ausstattungen)
            If ok Then ok = UploadDaten("AusstattungenHistorien", StammTyp.Ausstattungen_Historien, res.AusstattungenHistorien)
            If ok Then ok = UploadDaten("Brennstoffe", StammTyp.Brennstoffe, res.Brennstoffe)
            If ok Then ok = UploadDaten("MesswerteStrukturen", StammTyp.Messwerte_Strukturen, res.MesswerteMakros)
            If ok Then ok = UploadDaten("Messwerte", StammTyp.Messwerte, res.Messwerte)
            If ok Then
                Log("Uploads erfolgreich abgeschlossen.")
            Else
                Log("Uploads fehlgeschlagen.", kritisch)
            End If

            swGesamt.Stop()
            Log($"Verarbeitungsdauer: {GetTimeSpanString(swGesamt.Elapsed)}")

        Catch exO As OperationCanceledException
            Debug.Print($"Export wurde abgebrochen.")
        Catch ex As Exception
            Log("Fehler bei Uploadverarbeitung", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the text from the Hours, Minutes, Seconds and Milliseconds parts. For example, 1h 2m
    ''' 5s 30ms gives "1h 2m 05s 030ms ". The trailing space lets callers put the text straight in
    ''' front of a label.
    ''' </summary>
    Private Function GetTimeSpanString(timeSpan As TimeSpan) As String
        Dim s = $"{timeSpan.Minutes}m {timeSpan.Seconds:00}s {timeSpan.Milliseconds:000}ms "
        If timeSpan.Hours > 0 Then
            s = $"{timeSpan.Hours}h {s}"
        End If
        Return s
    End Function

    ''' <summary>
    ''' Returns False for a Nothing list so that StartUploads stops its chain of uploads. All parts
    ''' of one category share a new GUID and carry part numbers that start at 1.
    ''' </summary>
    Private Function UploadDaten(Of T)(Name As String, StammdatenTyp As StammTyp, DatenList As List(Of T)) As Boolean
        If DatenList Is Nothing Then Return False
        If CheckCanceled() Then Return False

        Dim l As New List(Of StammElement)

        Dim partsList As New List(Of List(Of T))
        Dim partList As New List(Of T)
        Dim iteration = 1
        ' The counter starts at 1 and resets to 0 right before the increment, so every chunk holds
        ' exactly _VorgabeAnzahlProFile items. For example, with 3000 and 7000 records, the chunks
        ' are 3000, 3000 and 1000.
        For Each lSubData In DatenList
            partList.Add(lSubData)
            If iteration >= _VorgabeAnzahlProFile Then
                partsList.Add(partList)
                partList = New List(Of T)
                iteration = 0
            End If
            iteration += 1
        Next

        ' The open chunk is always appended, even when it is empty. With 6000 records the third
        ' part is empty, and an empty list still produces one empty part.
        partsList.Add(partList)

        iteration = 1
        Dim parts = partsList.Count
        Dim uploadID = Guid.NewGuid.ToString
        For Each lSubData In partsList
            Dim ss = New StammElement With {
                                .Bezeichnung = $"Stamm-{Name}",
                                .Dateiname = $"{Name}.zip",
                                .StammdatenTyp = StammdatenTyp,
                                .PackTyp = StammPackTyp.JSON,
                                .UploadPart = iteration,
                                .UploadGUID = uploadID}

            With ss
                ' Every part of a category reuses the same temporary file name, which works
                ' because each file is rebuilt and read before the next part is made.
                Dim zipBin = GetJsonFileZipped($"{_FilesTempPath}{Name}.json", lSubData)
                .Daten = zipBin
            End With

            ' Only the last part is posted with UploadComplete set to True. The method returns at
            ' the first part that fails, so later parts are never sent.
            If OAuftragPostStammdaten(ss, parts, iteration >= parts) = False Then
                Return False
            End If
            iteration += 1
        Next

        Return True
    End Function

    ''' <summary>
    ''' A leftover file is deleted first, so File.Create starts from an empty file. The serializer
    ''' is built from the runtime type of Data.
    ''' </summary>
    Private Function GetJsonFileZipped(Of T)(filePath As String, Data As T) As Byte()
        If File.Exists(filePath) Then
            File.Delete(filePath)
        End If
        Using fs As FileStream = File.Create(filePath)
            Dim Serializer As New DataContractJsonSerializer(Data.GetType)
            Serializer.WriteObject(fs, Data)
        End Using

        Using zStream As New MemoryStream()
            Dim pathZip = filePath.Replace(".json", ".zip")
            ' In debug mode, a copy of the zip is also saved next to the JSON file for inspection,
            ' and both files are kept.
            If _VorgabeDebugTempFiles Then
                Using zip As New ZipFile
                    zip.AddFile(filePath, "/")
                    zip.Save(pathZip)
                End Using
            End If
            ' The bytes that are returned come from this in-memory zip, which holds the JSON file
            ' at the archive root.
            Using zip As New ZipFile
                zip.AddFile(filePath, "/")
                zip.Save(zStream)
            End Using

            ' Outside debug mode, the JSON file is removed, along with any zip copy left from an
            ' earlier debug run.
            If Not _VorgabeDebugTempFiles Then
                File.Delete(filePath)
                If File.Exists(pathZip) Then File.Delete(pathZip)
            End If

            Return zStream.ToArray
        End Using
    End Function

    ''' <summary>
    ''' A Nothing result and a result with ok set to False both count as failure. Only the second
    ''' case has a service message to log.
    ''' </summary>
    Private Function OAuftragPostStammdaten(StammElem As StammElement, Parts As Integer, UploadComplete As Boolean) As Boolean
        Log($"Upload {StammElem.Bezeichnung}  Teil {StammElem.UploadPart} von {Parts} ...")
        Dim result = _ClientOAuftrag.PostStammdaten(StammElem, UploadComplete)
        If result IsNot Nothing Then
            If result.ok Then
                Return True
            Else
                Log("Problem beim OAuftrag-Webservice Aufruf", kritisch)
                Log(result.message, kritisch)
            End If
        Else
            Log("Unbekannter Rückgabewert", kritisch)
        End If
        Return False
    End Function

    ''' <summary>
    ''' The result is returned even on failure, so callers can inspect ok and message themselves. A
    ''' Nothing result is passed back as Nothing.
    ''' </summary>
    Public Function GetDevices() As ArrayResult(Of Device)
        Log("GetDevices ...")
        Dim res = _ClientOAuftrag.GetDevices()
        If res IsNot Nothing Then
            If res.ok Then
                Log($"{res.values.Count} Konten gefunden.")
            Else
                Log("Problem beim OAuftrag-Webservice Aufruf", kritisch)
                Log(res.message, kritisch)
            End If
        Else
            Log("Unbekannter Rückgabewert", kritisch)
        End If
        Return res
    End Function

    ''' <summary>
    ''' As with GetDevices, the raw result goes back to the caller whether the call succeeded or
    ''' not.
    ''' </summary>
    Public Function ResetDevice(Device As Device) As BaseResult
        Log("Reset Device ...")
        Dim res = _ClientOAuftrag.PutDevicesReset(Device)
        If res IsNot Nothing Then
            If res.ok Then
                Log($"Konto '{Device.Benutzer}' erfolgreich freigegeben.")
            Else
                Log("Problem beim OAuftrag-Webservice Aufruf", kritisch)
                Log(res.message, kritisch)
            End If
        Else
            Log("Unbekannter Rückgabewert", kritisch)
        End If
        Return res
    End Function

    ''' <summary>
    ''' Messages without a level are logged as nicht_zugewiesen.
    ''' </summary>
    Private Sub Log(Meldung As String)
        Log(Meldung, nicht_zugewiesen)
    End Sub

    Private Sub Log(Meldung As String, Level As ProgLog.Wichtigkeit)
        ProgLog.Anlegen(ProgLog.EvrovanModul.StammdatenAbgleich_Dienst, Meldung, Level, True)
        If _LogCallback IsNot Nothing Then
            _LogCallback.Invoke(Meldung, Level)
        End If
    End Sub

    ''' <summary>
    ''' The program log receives both the message and the exception. The callback receives only the
    ''' exception's message and stack trace, not Meldung, and always at the kritisch level.
    ''' </summary>
    Private Sub Log(Meldung As String, ex As Exception)
        ProgLog.Anlegen(ProgLog.EvrovanModul.StammdatenAbgleich_Dienst, Meldung, ex, kritisch, True)
        If _LogCallback IsNot Nothing Then
            Meldung = ex.Message & vbCrLf & ex.StackTrace
            _LogCallback.Invoke(Meldung, kritisch)
        End If
    End Sub

    Public ReadOnly Property InitOK As Boolean
        Get
            Return _InitOK
        End Get
    End Property

    ''' <summary>
    ''' Signature of the optional callback, which receives each log message with its level.
    ''' </summary>
    Public Delegate Sub DelLog(Meldung As String, Level As ProgLog.Wichtigkeit)
End Class
