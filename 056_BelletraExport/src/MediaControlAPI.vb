Imports System.IO
Imports Newtonsoft.Json
Imports LibrasFTPDLL
Imports Quatero.Basis

''' <summary>
''' Collects till and invoice sales for MediaControl, merges bundle rows, writes one indented JSON
''' file and uploads it by SFTP. The sent period is recorded only after a successful upload.
''' </summary>
Public Class MediaControlAPI
    Inherits SalesCollector

    ''' <summary>
    ''' Returns True when nothing was found or the upload succeeded. Returns False when the export
    ''' is inactive, a setting is missing, or writing or uploading failed; none of these record a
    ''' sent period.
    ''' </summary>
    Public Shared Function ExportVerkaufsdaten(VonDatum As Date, BisDatum As Date) As Boolean
        If Variables.GlobalVar.MediaControl_aktiv = False Then
            Return False
        End If
        If Variables.GlobalVar.mediacontrol_LokalerDateiname = "" OrElse Variables.GlobalVar.mediacontrol_ShopID = "" OrElse Variables.GlobalVar.mediacontrol_Username = "" OrElse Variables.GlobalVar.mediacontrol_Password = "" OrElse Variables.GlobalVar.MediaControl_Hostname = "" Then
            Forms.EvrovanMsgBox.Show($"Einstellungen für MediaControl Export nicht sauber hinterlegt.{vbCrLf}Bitte Einstellungen prüfen!{vbCrLf & vbCrLf}Export wird abgebrochen", Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "MediaControl Export")
            Return False
        End If

        ' There is no manual-date option here. VonDatum is always replaced by the value from
        ' Verkaufsdaten_GetVonDatum for MediaControl.
        VonDatum = Verkaufsdaten_GetVonDatum(VerkaufsdatenGesendetAn.MediaControl, VonDatum, False)
        Logging.Info(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten MediaControl werden gesammelt für Zeitraum {VonDatum.ToString} bis {BisDatum.ToString}")

        '##########################################
        '##    Variablen befüllen/initialisiseren
        '##########################################

        Dim ExportFilepath As String = Variables.GlobalVar.mediacontrol_LokalerDateiname.ToUpper.Replace("[TS]", VonDatum.Year.ToString() & VonDatum.Month.ToString("00") & VonDatum.Day.ToString("00") & VonDatum.Hour.ToString("00") & VonDatum.Minute.ToString("00") & VonDatum.Second.ToString("00"))
        ' The shop ID is inserted after upper-casing, so it keeps its configured case.
        ExportFilepath = ExportFilepath.ToUpper.Replace("[SHOPID]", Variables.GlobalVar.mediacontrol_ShopID)

        '#############################################################################################
        '##    Kassendaten auslesen und Bundle-Artikel zusammenfassen
        '#############################################################################################
        Dim listeKassendaten As New List(Of MediaControlModel)
        Dim listeRechnungsdaten As New List(Of MediaControlModel)
        Dim row_before As DataRow = Nothing
        Dim objectbefore As MediaControlModel = Nothing
        Dim dtKassendaten As DataTable = getKassenDaten(VonDatum, BisDatum, VerkaufsdatenGesendetAn.MediaControl)

        If dtKassendaten IsNot Nothing AndAlso dtKassendaten.Rows.Count > 0 Then 'Wenn Kassendaten gefunden wurden
            For i = 0 To dtKassendaten.Rows.Count - 1 'Gehe jede Zeile durch
                Dim row_current As DataRow = dtKassendaten.Rows(i) 'Setze aktuelle Zeile

                'Handelt es sich um selbe Bundlenummer wie vorher? Wenn Ja, dann den Preis des vorherigen Buchs hochrechnen. Kein neues Buch anlegen!
                If row_before IsNot Nothing AndAlso objectbefore IsNot Nothing AndAlso row_before("BundleArtikel") = row_current("BundleArtikel") AndAlso row_current("BundleArtikel").ToString <> "" Then
                    objectbefore.Einzelpreis += row_current("VK")
                Else 'Wenn es ein ganz anderes Buch ist (oder kein Bundlebuch), dann ein neues Buch-Model angelegt und mit Kassendaten gefüllt.
                    Dim Buch As New MediaControlModel
                    If Buch.LoadFromRow(row_current, BaseVerkaufsdatenModel.eVerkaufArt.bar) Then 'Kassendaten einlesen in Buch-Model
                        objectbefore = Buch
                        listeKassendaten.Add(Buch) 'Buch in Liste für Kassendaten einfügen
                    Else 'Falls Buch für Export nicht geeignet ist, wird Objektbefore auf null gesetzt, damit Einträge wie ein Bundle-Titel verhindert werden, da sie nicht mit in die Liste eingetragen werden.
                        ' After a rejected row, the next row of the same bundle fails the merge
                        ' test. It is loaded as its own entry instead of being added to an earlier
                        ' one.
                        objectbefore = Nothing
                    End If
                End If
                row_before = row_current
            Next
        End If

        ' Resetting here keeps a bundle from spanning the end of the till rows and the start of
        ' the invoice rows.
        objectbefore = Nothing
        row_before = Nothing

        Dim dtRechnungsdaten As DataTable = getRechnungsDaten(VonDatum, BisDatum, VerkaufsdatenGesendetAn.MediaControl)
        If dtRechnungsdaten IsNot Nothing AndAlso dtRechnungsdaten.Rows.Count > 0 Then 'Wenn Rechnungsdaten gefunden wurden
            For i = 0 To dtRechnungsdaten.Rows.Count - 1 'Rechnungsdaten jede Zeile durchgehen
                Dim row_current As DataRow = dtRechnungsdaten.Rows(i) 'Aktueller Datensatz setzen

                'Handelt es sich um selbe Bundlenummer wie vorher? Wenn Ja, dann den Preis des vorherigen Buchs hochrechnen. Kein neues Buch anlegen!
                If row_before IsNot Nothing AndAlso objectbefore IsNot Nothing AndAlso row_before("BundleArtikel") = row_current("BundleArtikel") AndAlso row_current("BundleArtikel").ToString <> "" Then
                    objectbefore.Einzelpreis += row_current("VK")
                Else 'Wenn es ein ganz anderes Buch ist (oder kein Bundlebuch), dann ein neues Buch-Model angelegt und mit Kassendaten gefüllt.
                    Dim Buch As New MediaControlModel
                    If Buch.LoadFromRow(row_current, BaseVerkaufsdatenModel.eVerkaufArt.Rechnung) Then 'Rechnungsdaten einlesen in Buch-Model
                        objectbefore = Buch
                        listeRechnungsdaten.Add(Buch) 'Buch in Liste für Rechnungsdaten einfügen
                    Else 'Falls Buch für Export nicht geeignet ist, wird Objectbefore auf null gesetzt, damit Einträge wie ein Bundle-Titel verhindert werden, da sie nicht mit in die Liste eingetragen werden.
                        objectbefore = Nothing
                    End If
                End If
                row_before = row_current
            Next
        End If

        '#############################################################################################
        '##    Liste zusammenfassen und exportieren
        '#############################################################################################
        Dim listeKasseRechnung As New List(Of MediaControlModel)
        listeKasseRechnung.AddRange(listeKassendaten) 'Kassendaten hinzufügen
        listeKasseRechnung.AddRange(listeRechnungsdaten) 'Rechnungsdaten hinzufügen
        'Liste nach Datum sortieren, da Export nach Datum sortiert erwartet wird
        listeKasseRechnung = listeKasseRechnung.OrderBy(Function(n) n.LiBraSDatum).Select(Function(n) n).ToList

        'Export aufrufen
        If listeKasseRechnung.Count > 0 Then
            If Export(listeKasseRechnung, ExportFilepath) = True Then
                If UploadData(ExportFilepath) = True Then
                    'Bis zu welchem Datum wurden die Verkaufsdaten erfolgreich gesendet?
                    AnlegenVerkaufGesendetAn(VonDatum, BisDatum, VerkaufsdatenGesendetAn.MediaControl)
                    Return True
                End If
            End If
        Else
            ' An empty period counts as success but writes no file and records no sent period.
            Return True
        End If
        Return False
    End Function

    Private Shared Function Export(lst As List(Of MediaControlModel), ExportFilepath As String) As Boolean
        If lst IsNot Nothing AndAlso lst.Count > 0 Then
            Try
                Logging.Info(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten MediaControl werden exportiert - Gefundene Datensätze: {lst.Count.ToString}")
                If Directory.Exists(Path.GetDirectoryName(ExportFilepath)) = False Then 'Prüfe ob Verzeichnis existiert
                    Directory.CreateDirectory(Path.GetDirectoryName(ExportFilepath))
                End If
                If File.Exists(ExportFilepath) = True Then 'Prüfe ob Datei existiert
                    File.Delete(ExportFilepath)
                End If

                Dim settings As New JsonSerializerSettings()
                settings.MetadataPropertyHandling = MetadataPropertyHandling.Ignore
                settings.Formatting = Formatting.Indented

                ' The whole list is written as one JSON array. File.WriteAllText with
                ' Encoding.UTF8 writes a byte order mark at the start.
                System.IO.File.WriteAllText(ExportFilepath, JsonConvert.SerializeObject(lst, settings), System.Text.Encoding.UTF8)

                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return True
        End If
    End Function

    Private Shared Function UploadData(ExportFile As String)
        Logging.Info(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten MediaControl erfolgreich hochgeladen. Dateiname: {ExportFile}")
        Dim FTP As New LibrasFTPDLL.LibrasFTPDLL
        ' The scheme is added here, so the configured hostname must not contain one.
        FTP.Hostname("sftp://" & Variables.GlobalVar.MediaControl_Hostname)
        FTP.Username(Variables.GlobalVar.mediacontrol_Username)
        FTP.Password(Variables.GlobalVar.mediacontrol_Password)
        If FTP.ftpUpload(ExportFile, True, False, False) = LibrasFTP_ReturnCode.FTPUploadOK Then
            Return True
        End If
        Return False
    End Function
End Class
