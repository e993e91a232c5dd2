' Builds and uploads the Spiegel bestseller sales file. ExportVerkaufsdaten loads the FTP settings
' into shared fields and chooses the start date. It turns till and invoice rows into
' SpiegelBestsellerModel records and merges bundle components and same-GTIN records. Export writes
' the list to a text file and UploadData sends it; only when both succeed are the rows marked as
' sent. UploadData reads the shared FTP fields, so it works only after ExportVerkaufsdaten has
' filled them.
Imports System.Data
Imports System.Text
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class SpiegelBestsellerAPI
    Inherits SalesCollector

    Private Shared BestsellerListenHarenUseFTP As Boolean
    Private Shared BestsellerListenHarenFTPServer As String
    Private Shared BestsellerListenHarenFTPBenutzer As String
    Private Shared BestsellerListenHarenFTPPasswort As String

    ''' <summary>
    ''' Returns False when the licence flag is off, the settings are incomplete, or writing or
    ''' upload fails. Returns True after a successful upload, or when no rows qualify, in which case
    ''' nothing is written or marked.
    ''' </summary>
    Public Shared Function ExportVerkaufsdaten(VonDatum As DateTime, BisDatum As DateTime, manuellesDatum As Boolean) As Boolean
        If Not GlobalVar.LiBraSRegistierung.HarenBestListe Then Return False

        BestsellerListenHarenFTPServer = VorgabeStr.GetVorgabewert("BestsellerListenHarenFTPServer")
        BestsellerListenHarenFTPBenutzer = VorgabeStr.GetVorgabewert("BestsellerListenHarenFTPBenutzer")
        BestsellerListenHarenFTPPasswort = AES256Crypter.Entschlüsseln(VorgabeStr.GetVorgabewert("BestsellerListenHarenFTPPasswort"))

        If BestsellerListenHarenFTPServer = "" OrElse BestsellerListenHarenFTPBenutzer = "" OrElse BestsellerListenHarenFTPPasswort = "" Then
            EvrovanMsgBox.Show($"Einstellungen für Spiegel Bestseller Export nicht sauber hinterlegt.{vbNewLine}Bitte Einstellungen prüfen!{vbNewLine & vbNewLine}Export wird abgebrochen", EvrovanMsgBoxStyle.ButtonOKOnly, "Spiegel Bestseller Export")
            Return False
        End If

        ' A manually chosen start is kept as given; otherwise the send history may replace it, see
        ' Verkaufsdaten_GetVonDatum.
        If Not manuellesDatum Then
            VonDatum = Verkaufsdaten_GetVonDatum(VerkaufsdatenGesendetAn.SpiegelBestseller, VonDatum, False)
        End If
        Logging.Info(Logging.LibrasModul.Export, $"Verkaufsdaten Spiegel bestseller werden gesammelt für Zeitraum {VonDatum.ToString()} bis {BisDatum.ToString()}")

        Dim strExportFilepath As String = IO.Path.Combine(App.ProgPfad.DatenPfad, "Verkaufszahlen", "SpiegelBestseller")
        If Not IO.Directory.Exists(strExportFilepath) Then IO.Directory.CreateDirectory(strExportFilepath)

        ' Five characters of a new GUID keep two exports with the same date string from sharing a
        ' file name.
        strExportFilepath = IO.Path.Combine(strExportFilepath, $"Spiegel_{UtilString.getDateStringForFilename(False, False, False)}_{Guid.NewGuid().ToString().Substring(0, 5)}.txt")

        Dim lstBar As New List(Of SpiegelBestsellerModel)
        Dim lstRechnung As New List(Of SpiegelBestsellerModel)
        Dim rowLast As DataRow = Nothing
        Dim modelLast As SpiegelBestsellerModel = Nothing

        Dim kassendaten = getKassenDaten(VonDatum, BisDatum, VerkaufsdatenGesendetAn.SpiegelBestseller)
        If Not kassendaten Is Nothing AndAlso kassendaten.Rows.Count > 0 Then
            'Kleinkunden holen
            For j = 0 To kassendaten.Rows.Count - 1
                Dim row As DataRow = kassendaten.Rows(j)

                ' Consecutive rows with the same non-empty BundleArtikel form one bundle: each
                ' later row adds its VK to the previous record's amount without raising its
                ' quantity. Example: bundle rows with VK 10 then 5 give one record with amount 15
                ' for quantity 1. If the first row was rejected, modelLast is Nothing and the next
                ' row is loaded as a record of its own.
                If Not rowLast Is Nothing AndAlso Not modelLast Is Nothing AndAlso rowLast("BundleArtikel") = row("BundleArtikel") AndAlso row("BundleArtikel").ToString() <> "" Then
                    modelLast.Einzelpreis += row("VK")
                Else
                    Dim model As New SpiegelBestsellerModel
                    If model.LoadFromRow(row, BaseVerkaufsdatenModel.eVerkaufArt.bar) Then
                        modelLast = model
                        lstBar.Add(model)
                    Else
                        modelLast = Nothing
                    End If
                End If
                rowLast = row
            Next
        End If
        ' Reset so the first invoice row cannot be merged into the last till record.
        modelLast = Nothing
        rowLast = Nothing

        Dim dtfaktura = getRechnungsDaten(VonDatum, BisDatum, VerkaufsdatenGesendetAn.SpiegelBestseller)
        If Not dtfaktura Is Nothing AndAlso dtfaktura.Rows.Count > 0 Then
            'Kleinkunden holen
            For j = 0 To dtfaktura.Rows.Count - 1
                Dim row As DataRow = dtfaktura.Rows(j)

                If Not rowLast Is Nothing AndAlso Not modelLast Is Nothing AndAlso rowLast("BundleArtikel") = row("BundleArtikel") AndAlso row("BundleArtikel").ToString() <> "" Then
                    modelLast.Einzelpreis += row("VK")
                Else
                    Dim model As New SpiegelBestsellerModel
                    If model.LoadFromRow(row, BaseVerkaufsdatenModel.eVerkaufArt.Rechnung) Then
                        modelLast = model
                        lstRechnung.Add(model)
                    Else
                        modelLast = Nothing
                    End If
                End If
                rowLast = row
            Next
        End If

        Dim listSpiegelBestseller As New List(Of SpiegelBestsellerModel)
        listSpiegelBestseller.AddRange(lstBar)
        listSpiegelBestseller.AddRange(lstRechnung)
        ' Both sources are combined and sorted by GTIN. Records with an equal GTIN are then folded
        ' into the first one found, summing quantity and amount; for example, 1 x 10.00 and 2 x
        ' 40.00 become 3 and 50.00. The kept record retains its own date and sale type.
        listSpiegelBestseller = listSpiegelBestseller.OrderBy(Function(n) n.GTIN).Select(Function(n) n).ToList()
        Dim listSpiegelBestsellerClustered = New List(Of SpiegelBestsellerModel)
        For Each neueSpiegelBestseller In listSpiegelBestseller
            If listSpiegelBestsellerClustered.Count = 0 Then
                listSpiegelBestsellerClustered.Add(neueSpiegelBestseller)
            Else
                Dim alteSpiegelBestseller = listSpiegelBestsellerClustered.Where(Function(n) n.GTIN = neueSpiegelBestseller.GTIN).Select(Function(n) n).FirstOrDefault()
                If alteSpiegelBestseller Is Nothing Then
                    listSpiegelBestsellerClustered.Add(neueSpiegelBestseller)
                Else
                    alteSpiegelBestseller.Menge += neueSpiegelBestseller.Menge
                    alteSpiegelBestseller.Einzelpreis += neueSpiegelBestseller.Einzelpreis
                End If
            End If
        Next

        ' History is written only after both the file and the upload succeed, so a failed run
        ' leaves the rows unsent and the next run picks them up again.
        If listSpiegelBestsellerClustered.Count > 0 Then
            If Export(listSpiegelBestsellerClustered, strExportFilepath) Then
                If UploadData(strExportFilepath) Then
                    AnlegenVerkaufGesendetAn(VonDatum, BisDatum, VerkaufsdatenGesendetAn.SpiegelBestseller)
                    Return True
                End If
            End If
        Else
            'Keine Daten vorhanden
            Return True
        End If

        Return False
    End Function

    Private Shared Function Export(lst As List(Of SpiegelBestsellerModel), ExportFilepath As String) As Boolean
        ' An empty list counts as success without creating a file. Any exception while writing
        ' yields False without a log entry.
        If lst Is Nothing OrElse lst.Count = 0 Then Return True
        Try
            Logging.Info(Logging.LibrasModul.Export, $"Verkaufsdaten Spiegel Bestseller werden exportiert - Gefundene Datensätze: {lst.Count.ToString()}")

            If Not IO.Directory.Exists(IO.Path.GetDirectoryName(ExportFilepath)) Then
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ExportFilepath))
            End If

            ' Replaces any file of the same name. Content is written as ASCII, so characters
            ' outside that range are replaced.
            If IO.File.Exists(ExportFilepath) Then
                IO.File.Delete(ExportFilepath)
            End If

            Dim sb As New StringBuilder()
            For Each model As SpiegelBestsellerModel In lst
                sb.Append(model.getLine)
            Next

            IO.File.WriteAllText(ExportFilepath, sb.ToString(), Encoding.ASCII)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Function UploadData(ExportFile As String) As Boolean
        ' Under a debugger, in no-live-data mode or on a developer machine, the upload is skipped
        ' but reported as success, so the caller still marks the rows as sent.
        If Debugger.IsAttached OrElse GlobalVar.Modus_KeineLiveDaten OrElse GlobalVar.isEntwicklerPC Then Return True

        Logging.Info(Logging.LibrasModul.Export, $"Verkaufsdaten Spiegel Bestseller werden hochgeladen. Dateiname: {ExportFile}")
        Dim ftp As New LibrasFTPDLL.LibrasFTPDLL()
        ftp.Hostname(BestsellerListenHarenFTPServer)
        ftp.Username(BestsellerListenHarenFTPBenutzer)
        ftp.Password(BestsellerListenHarenFTPPasswort)
        Dim intResult = ftp.ftpUpload(ExportFile, True, False, False)

        ' The FTP library's result of -1 is treated as success; any other value counts as failure.
        If intResult = -1 Then
            Logging.Info(Logging.LibrasModul.Export, $"Verkaufsdaten Spiegel Bestseller erfolgreich hochgeladen. Dateiname: {ExportFile}")
            Return True
        End If

        Return False
    End Function
End Class
