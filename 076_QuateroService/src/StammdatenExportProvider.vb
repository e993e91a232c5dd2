' Decides whether the master-data export is due and, if so, runs the upload through
' OAuftragServiceProvider with credentials read from the database. ExportDaten first calls
' IsExportAktivUndIntervallFällig, which reads the interval code and daily hour from the local
' registry, compares them with the stored last-sync time and records a new time when the export is
' due. ExportFinishedCallback reports False when nothing ran and True once an upload attempt ends,
' whatever its outcome. CurrentCancelTokenSource is set only while the upload runs, so a caller
' can cancel it from outside.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.ProgLog
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports System.Threading
Imports System.Data.SqlClient

Public Class StammdatenExportProvider

    ''' <summary>
    ''' Set just before the upload and reset to Nothing in Finally, so callers must check for
    ''' Nothing before calling Cancel.
    ''' </summary>
    Public Property CurrentCancelTokenSource As CancellationTokenSource
    Public Property ExportFinishedCallback As DelFinished
    Public Delegate Sub DelFinished(ByVal ExportRuns As Boolean)

    Public Sub ExportDaten()

        ' When it returns True, this check has already written the new last-sync time, so calling
        ' it has side effects.
        If Not IsExportAktivUndIntervallFällig() Then
            If ExportFinishedCallback IsNot Nothing Then ExportFinishedCallback.Invoke(False)
            Exit Sub
        End If

        Dim ServerNrStammdaten As Integer = WebserviceConfig.ServerNr_StammdatenAbgleich

        Dim BenutzerName As String
        Dim Passwort As String

        Using SqlCon As New SqlConnection(SqlConnect.GetConnectionString())
            SqlCon.Open()

            Dim vorgabeStr As New VorgabeStr(SqlCon)
            BenutzerName = vorgabeStr.GetVorgabewertFromDb("WsStammdaten_Benutzer", "EmptyUsername!")
            Passwort = vorgabeStr.GetVorgabewertFromDb("WsStammdaten_Passwort", "EmptyPassword!")

            SqlCon.Close()
        End Using

        ' A new source is created for each run, so a cancel from an earlier run cannot carry over.
        CurrentCancelTokenSource = New CancellationTokenSource()
        Dim cancelToken As CancellationToken = CurrentCancelTokenSource.Token

        Try
            Dim AuftragService As New OAuftragServiceProvider(ServerNrStammdaten, BenutzerName, Passwort, AddressOf Log)
            AuftragService.CancelToken = cancelToken
            AuftragService.StartUploads()
        Catch ex As OperationCanceledException
            Debug.Print("Export wurde abgebrochen.")
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine & ex.StackTrace, MsgBoxStyle.Critical, "Problem bei Export")
        Finally
            CurrentCancelTokenSource = Nothing
            If ExportFinishedCallback IsNot Nothing Then ExportFinishedCallback.Invoke(True)
        End Try
    End Sub

    Private Sub Log(Meldung As String, Level As Wichtigkeit)
        Console.WriteLine(Meldung)
    End Sub

    Private Function IsExportAktivUndIntervallFällig() As Boolean
        ' Code 0 or below disables the export; 1, 2, 3 and 5 mean 1, 5, 15 and 60 minutes; 10, 20
        ' and 30 mean one day, one week and one month.
        Dim AbgleichIntervall As Integer = RegistryInt.GetSetting(RegistrySection.Lokal, "WsStammdaten_AutoAbgleich", 0)
        If AbgleichIntervall <= 0 Then Return False
        ' Hour of day used by the day-or-longer intervals; it must be 0 to 23, or the Date
        ' constructor below throws.
        Dim AbgleichStundeTagesabgleich As Integer = RegistryInt.GetSetting(RegistrySection.Lokal, "WsStammdaten_AbgleichZeitpunkt", 23)

        Dim IntervallIstFaellig As Boolean
        Dim NeuesIntervall As Date

        Using SqlCon As New SqlConnection(SqlConnect.GetConnectionString())
            SqlCon.Open()

            Dim vorgabeStr As New VorgabeStr(SqlCon)
            ' Without a stored value, the fallback is a fixed early date, so the first check finds
            ' the interval long past.
            Dim sLetzterAbgleich As String = vorgabeStr.GetVorgabewertFromDb("WsStammdaten_LetzterAbgleich", UtilDate.DateToSQLFormat(New Date(599266944000000000)))
            Dim LetzterAbgleich As Date

            If Date.TryParse(sLetzterAbgleich, LetzterAbgleich) Then
                Select Case AbgleichIntervall
                    Case 1
                        NeuesIntervall = LetzterAbgleich.AddMinutes(1)
                    Case 2
                        NeuesIntervall = LetzterAbgleich.AddMinutes(5)
                    Case 3
                        NeuesIntervall = LetzterAbgleich.AddMinutes(15)
                    Case 5
                        NeuesIntervall = LetzterAbgleich.AddHours(1)
                    Case 10
                        NeuesIntervall = LetzterAbgleich.AddDays(1)
                    Case 20
                        NeuesIntervall = LetzterAbgleich.AddDays(7)
                    Case 30
                        NeuesIntervall = LetzterAbgleich.AddMonths(1)
                    Case Else
                        NeuesIntervall.AddMonths(1)
                End Select

                ' Example: a last sync at 14:30 with code 10 gives the next day at 14:30, which is
                ' then moved to the configured hour, 23:00 by default.
                If AbgleichIntervall >= 10 Then
                    NeuesIntervall = New Date(NeuesIntervall.Year, NeuesIntervall.Month, NeuesIntervall.Day, AbgleichStundeTagesabgleich, 0, 0)
                End If

                If NeuesIntervall <= Date.Now() Then
                    IntervallIstFaellig = True
                End If
            Else
                ' An unparseable stored value counts as due, so a broken entry cannot block the
                ' export.
                IntervallIstFaellig = True
            End If

            ' Letzten Abgleichzeitpunkt updaten
            If IntervallIstFaellig Then
                ' Written before any upload starts, so the next interval counts from this check
                ' even if the upload later fails or is cancelled.
                vorgabeStr.SaveVorgabewertInDb("WsStammdaten_LetzterAbgleich", UtilDate.DateToSQLFormatWithMilliSeconds(Date.Now()))
            End If

            SqlCon.Close()
        End Using

        Return IntervallIstFaellig
    End Function

End Class
