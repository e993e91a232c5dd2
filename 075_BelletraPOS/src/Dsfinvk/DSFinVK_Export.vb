' Runs a DSFinV-K export into a Kasse-DSFinV-K subfolder of the chosen folder and, when that
' option is set, an invoice export into a Rechnung-GDPdU subfolder. For the cash-register part it
' starts the TSE export jobs and resets the shared totals. It then exports the receipt headers,
' next the receipt lines with the storno references gathered from the headers, and then the
' closing records. Last, it writes the DTD and index.xml and downloads the TSE archives. Order
' matters: the line export depends on the header pass, and the downloads use the names returned
' when the jobs were started.
Imports System.IO
Imports Belletra.Basis.Logging
Namespace Dsfinvk
Public Class DSFinVK_Export

    Public Sub DoExport(VonKassenNr As Integer, BisKassenNr As Integer, VonDatum As DateTime, BisDatum As DateTime, ExportFolder As String, ExportOptionen As FinanzExportOptionen)
        Dim subFolder As String = System.IO.Path.Combine(ExportFolder, "Kasse-DSFinV-K")
        If Not System.IO.Directory.Exists(subFolder) Then
            Try
                System.IO.Directory.CreateDirectory(subFolder)
            Catch ex As Exception
                ' If the folder cannot be created, the user is told, the error is logged and the
                ' whole export stops.
                MsgBox(String.Format("Fehler beim DSFinVK Export. Der gewählte Export-Pfad kann nicht erzeugt werden. ({0})", subFolder))
                Alert(LibrasModul.POS, String.Format("Fehler beim DSFinVK Export. Der gewählte Export-Pfad kann nicht erzeugt werden. ({0})", subFolder), ex)
                Exit Sub
            End Try
        End If
        ' The handler's folder is replaced only when ExportFolder is non-empty; otherwise it keeps
        ' its previous value.
        If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(ExportFolder) Then DSFinVK_DataHandler.ExportFolder = subFolder

        'XML für kassendaten erstellen
        If ExportOptionen.Kassendaten Then
            'Kasse durchgehen und Sub fertig stellen XML schreiben und ZIP.
            'Sicherheitseinrichtung laden TSE 
            Dim tss_Downloader As New DSFinVK_TarDownloader
            ' Starts the TSE exports before the receipt data is processed; the returned name pairs
            ' are handed to DownloadExports at the end.
            Dim ArchivName As List(Of KeyValuePair(Of String, String)) = tss_Downloader.StartExports(VonDatum, BisDatum, subFolder)
            ' The totals are Shared, so without this reset an earlier run would add to this one.
            DSFinVK_DataHandler.ResetSummen()

            Dim bonkopf As New Models.Bonkopf
            Dim bonlist As List(Of Models.Bonkopf) = bonkopf.LoadDaten(VonDatum, BisDatum, VonKassenNr, BisKassenNr)
            bonkopf.Export(bonlist)
            GC.Collect()

            'Kasse durchgehen und Sub fertig stellen XML schreiben und ZIP.
            Dim bonpos As New Models.Bonpos()
            ' Uses the StornoReferenzen filled by the header export above, so this has to run
            ' after bonkopf.Export.
            bonpos.Export(bonpos.LoadDaten(VonDatum, BisDatum, VonKassenNr, BisKassenNr), bonkopf.StornoReferenzen)
            GC.Collect()

            'Kassenabschlusse verarbeiten
            Dim stammAbschluss As New Models.Stamm_Abschluss
            Dim stammAbschlussList As List(Of Models.Stamm_Abschluss) = stammAbschluss.loadDaten(VonKassenNr, BisKassenNr, VonDatum, BisDatum)
            ' Set of (Kasse ID, Z creation, Z number) for each loaded closing; tuples compare by
            ' value, so the lookup below matches on equal fields.
            Dim abschluesse = New HashSet(Of Tuple(Of String, String, String))(stammAbschlussList.[Select](Function(abschluss) Tuple.Create(abschluss.Z_KASSE_ID, abschluss.Z_Erstellung, abschluss.Z_Nr)))

            'Check for bon transactions without corresponding abschluss in export
            For Each bon As Models.Bonkopf In bonlist
                ' A receipt without a matching closing is only logged; it stays in the export.
                If Not abschluesse.Contains(Tuple.Create(bon.Z_KASSE_ID, bon.Z_Erstellung, bon.Z_Nr)) Then
                    stammAbschluss.WriteExportLog($"Kasse {bon.Z_KASSE_ID}, Beleg {bon.Bon_Nr}: Kein zugehöriger Abschluss im Export " +
                                                        $"(Z_NR {bon.Z_Nr}, Z_ERSTELLUNG {bon.Z_Erstellung})." & vbCrLf, Nothing)
                End If
            Next

            stammAbschluss.export(stammAbschlussList)
            GC.Collect()

            WriteXmlSchema(subFolder)

            File.WriteAllText(
                    Path.Combine(subFolder, "index.xml"),
                    IndexXMLCreator.GetIndexXmlTextKasse())

            tss_Downloader.DownloadExports(VonDatum, BisDatum, subFolder, ArchivName)
            GC.Collect()

        End If
        'XML für Rechnungsdaten erstellen

        If ExportOptionen.Rechnungsdaten Then
            Dim goBD_Export As New GoBD_Export()
            ' Invoice data goes next to the Kasse-DSFinV-K folder under ExportFolder, not inside
            ' it.
            goBD_Export.Export_GoBD_Daten(VonDatum, BisDatum, Path.Combine(ExportFolder, "Rechnung-GDPdU"))
        End If

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Copies the embedded DTD resource, found by the end of its name, into the export folder and
    ''' replaces any existing file; empty content is not written. Errors are shown and logged but
    ''' not rethrown, so the export carries on.
    ''' </summary>
    Private Sub WriteXmlSchema(ExportPfad As String)
        Dim Dateiname As String = "gdpdu-01-09-2004.dtd"

        Try
            ' Get a reference to the current assembly
            Dim assembly = System.Reflection.Assembly.GetExecutingAssembly()

            ' Find the resource by name that ends with .dtd
            Dim resourceList = assembly.GetManifestResourceNames().ToList()
            For Each n In resourceList

                ' Every resource whose name ends with the DTD name is written to the same path, so
                ' when several match, the last one written remains.
                If n.EndsWith(Dateiname) Then
                    'Pull embedded resource out as stream
                    Using stream As IO.Stream = assembly.GetManifestResourceStream(n)
                        'Read the stream from beginning to end
                        Using reader As New IO.StreamReader(stream)
                            Dim result As String = reader.ReadToEnd()
                            If result IsNot Nothing AndAlso result <> "" Then
                                If System.IO.File.Exists(System.IO.Path.Combine(ExportPfad, Dateiname)) Then System.IO.File.Delete(System.IO.Path.Combine(ExportPfad, Dateiname))
                                System.IO.File.WriteAllText(System.IO.Path.Combine(ExportPfad, Dateiname), result)
                            End If
                        End Using
                    End Using
                End If
            Next

        Catch ex As Exception
            MsgBox(String.Format("{0} konnte nicht geschrieben werden. Grund:{1}{2}", Dateiname, vbCrLf, ex.Message))
            Alert(LibrasModul.POS, String.Format("{0} konnte nicht geschrieben werden.", Dateiname), ex)
        End Try

    End Sub

End Class
End Namespace
