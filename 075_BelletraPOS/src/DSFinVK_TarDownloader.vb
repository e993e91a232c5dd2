' Starts a DSFinV-K TAR export on the fiskaly service for every TSE the database lists with
' internal version 2 or higher, then waits for each export and downloads it into a folder.
' StartExports builds a list that pairs each TSE GUID with its export id, and DownloadExports
' consumes that list, so the two must run in that order, as downlaod does. Each method fetches its
' own V2 client. A failure for one TSE is logged and the loop moves on, and the result is True
' only if every export was both started and downloaded.
Imports Belletra.POS.FiskalyConnector
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Belletra.Basis.Logging.LibrasModul

Public Class DSFinVK_TarDownloader


    Public Function downlaod(von As Date,
                             bis As Date,
                             SavePath As String) As Boolean

        ' StartExports is evaluated as an argument before DownloadExports runs, so all exports are
        ' requested first and only then polled and downloaded.
        Return DownloadExports(von, bis, SavePath, StartExports(von, bis, SavePath))


    End Function


    Friend Function StartExports(von As Date,
                                 bis As Date,
                                 SavePath As String) As List(Of KeyValuePair(Of String, String))
        ' The V2 client matches the SQL filter below, which selects only TSEs with version 2 or
        ' higher.
        Dim FiskalyClient = FiskalyConnector.FiskalyClient.getFiskalyClient(Basis.GlobaleVariablen.TssVersionType.TssVersionV2)

        Dim TSEs = SQLConnect.GetData(New SqlClient.SqlCommand("SELECT TseGUID FROM Kasse_TSE_Kopf where TseInternalVersionNumber >= 2", Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)

        Dim Export = New List(Of KeyValuePair(Of String, String))

        ' With no rows, or no table at all, an empty list is returned, and DownloadExports treats
        ' that as success.
        If IsNothing(TSEs) OrElse TSEs.Rows.Count = 0 Then Return Export


        For Each row As DataRow In TSEs.Rows
            Dim tseGuid = row.Item("TseGUID").ToString
            Dim tar = FiskalyClient.CreateTarExport(
                                                    tseGuid,
                                                    "", ' Cash reg / 31 Zeichen
                                                    von,
                                                    bis,
                                                    SavePath,
                                                    "",
                                                    Nothing
                                                    )

            ' If CreateTarExport returns Nothing, the ?. stores a Nothing id, which
            ' DownloadExports logs as a start failure.
            Export.Add(New KeyValuePair(Of String, String)(tseGuid, tar?.Id))
        Next

        Return Export

    End Function

    Friend Function DownloadExports(von As Date,
                                 bis As Date,
                                 SavePath As String,
                                 exports As List(Of KeyValuePair(Of String, String))) As Boolean

        ' An empty list returns True without showing the progress window.
        If exports.Count = 0 Then Return True

        Dim FiskalyClient = FiskalyConnector.FiskalyClient.getFiskalyClient(Basis.GlobaleVariablen.TssVersionType.TssVersionV2)

        ' Each bound is formatted as yyyy-MM-dd, and the same name is passed for every TSE in the
        ' loop.
        Dim filename = $"DSFinV-K-Export_{von:yyyy-MM-dd}-{bis:yyyy-MM-dd}"
        ' The five-minute limit applies to each TSE separately, because each one starts its own
        ' stopwatch.
        Dim Timeout = TimeSpan.FromMinutes(5)
        Dim kpl = True
        ' The Finally closes the window even if an exception escapes the loop, and Using then
        ' disposes it.
        Using frm As New FortschrittAnzeige("DSFinV-K TAR-Export (Schritt 23 von 23)", False)
            frm.setAktText("DSFinV-K TAR-Exporte werden heruntergeladen (Schritt 23 von 23)")
            frm.Show()

            Try
                For Each exportData In exports
                    Dim tseGuid = exportData.Key
                    Dim ExportID = exportData.Value

                    If String.IsNullOrWhiteSpace(ExportID) Then
                        Info(LibrasModul.DSFinVK, $"TAR-Export für TSE {tseGuid} konnte nicht gestartet werden.")
                        kpl = False
                        Continue For
                    End If

                    Dim sw = Stopwatch.StartNew
                    Dim exportToDownload = FiskalyClient.GetTarExport(tseGuid, ExportID)
                    ' Polls every 2 seconds, so at most about 150 requests per TSE. If the client
                    ' returns Nothing, State compares as an empty string, which ends the loop.
                    While ((exportToDownload?.State = "PENDING" OrElse exportToDownload?.State = "WORKING") AndAlso sw.Elapsed < Timeout)
                        Threading.Thread.Sleep(2000) 'Wait 2 Sec
                        exportToDownload = FiskalyClient.GetTarExport(tseGuid, ExportID)
                    End While

                    ' OrElse attempts the download only for a COMPLETED export, so an export still
                    ' pending at the timeout, or a Nothing one, is logged without a download call.
                    If Not exportToDownload?.State = "COMPLETED" _
                        OrElse Not FiskalyClient.DownlaodTarExport(tseGuid, ExportID, SavePath, filename) Then

                        Info(LibrasModul.DSFinVK, $"TAR-Export {ExportID} für TSE {tseGuid} konnte nicht heruntergeladen werden.")
                        kpl = False
                    End If

                Next
            Finally
                frm.Close()
            End Try

        End Using

        Return kpl

    End Function


End Class
