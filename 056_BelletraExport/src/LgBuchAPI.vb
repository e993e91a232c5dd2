Imports System.IO
Imports System.Text
Imports LibrasFTPDLL
Imports Quatero.Basis

''' <summary>
''' Collects till and invoice sales for LgBuch, merges bundle rows, writes one pipe-separated ASCII
''' file and uploads it. The sent period is recorded only after a successful upload.
''' </summary>
Public Class LgBuchAPI
    Inherits SalesCollector

    ''' <summary>
    ''' Returns True when nothing was found or the upload succeeded. Returns False when the export
    ''' is inactive, a setting is missing, or writing or uploading failed; none of these record a
    ''' sent period.
    ''' </summary>
    Public Shared Function ExportVerkaufsdaten(VonDatum As Date, BisDatum As Date, manuellesDatum As Boolean) As Boolean
        If Variables.GlobalVar.LgBuch_aktiv = False Then
            Return False
        End If
        If Variables.GlobalVar.LgBuch_LokalerPfad = "" OrElse Variables.GlobalVar.LGBuch_DateiKürzel = "" OrElse Variables.GlobalVar.LgBuch_Username = "" OrElse Variables.GlobalVar.LgBuch_Password = "" OrElse Variables.GlobalVar.LgBuch_Hostname = "" Then
            Forms.EvrovanMsgBox.Show($"Einstellungen für LgBuch Export nicht sauber hinterlegt.{vbCrLf}Bitte Einstellungen prüfen!{vbCrLf & vbCrLf}Export wird abgebrochen", Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "LgBuch Export")
            Return False
        End If
        If manuellesDatum = False Then
            ' Unless the date was set by hand, VonDatum is replaced by the value from
            ' Verkaufsdaten_GetVonDatum for LgBuch. The file name and the recorded period both use
            ' this value.
            VonDatum = Verkaufsdaten_GetVonDatum(VerkaufsdatenGesendetAn.LgBuch, VonDatum, False)
        End If
        Logging.Info(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten LGBuch werden gesammelt für Zeitraum {VonDatum.ToString} bis {BisDatum.ToString}")

        '##########################################
        '##    Variablen befüllen/initialisiseren
        '##########################################

        Dim ExportFilepath As String = Variables.GlobalVar.LgBuch_LokalerPfad
        ' The local path is joined without a separator, so it must end with one. The name is the
        ' prefix, the start day as six digits yyMMdd, then ".999". A second run with the same
        ' start day overwrites the file.
        ExportFilepath &= Variables.GlobalVar.LGBuch_DateiKürzel & VonDatum.ToString("yyMMdd") & ".999"


        '#############################################################################################
        '##    Kassendaten auslesen und Bundle-Artikel zusammenfassen
        '#############################################################################################
        Dim listeKassendaten As New List(Of LgBuchModel)
        Dim listeRechnungsdaten As New List(Of LgBuchModel)
        Dim row_before As DataRow = Nothing
        Dim objectbefore As LgBuchModel = Nothing
        Dim dtKassendaten As DataTable = getKassenDaten(VonDatum, BisDatum, VerkaufsdatenGesendetAn.LgBuch)

        If dtKassendaten IsNot Nothing AndAlso dtKassendaten.Rows.Count > 0 Then 'Wenn Kassendaten gefunden wurden
            For i = 0 To dtKassendaten.Rows.Count - 1 'Gehe jede Zeile durch
                Dim row_current As DataRow = dtKassendaten.Rows(i) 'Setze aktuelle Zeile

                'Handelt es sich um selbe Bundlenummer wie vorher? Wenn Ja, dann den Preis des vorherigen Buchs hochrechnen. Kein neues Buch anlegen!
                If row_before IsNot Nothing AndAlso objectbefore IsNot Nothing AndAlso row_before("BundleArtikel") = row_current("BundleArtikel") AndAlso row_current("BundleArtikel").ToString <> "" Then
                    objectbefore.Einzelpreis += row_current("VK")
                Else 'Wenn es ein ganz anderes Buch ist (oder kein Bundlebuch), dann ein neues Buch-Model angelegt und mit Kassendaten gefüllt.
                    Dim Buch As New LgBuchModel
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

        Dim dtRechnungsdaten As DataTable = getRechnungsDaten(VonDatum, BisDatum, VerkaufsdatenGesendetAn.LgBuch)
        If dtRechnungsdaten IsNot Nothing AndAlso dtRechnungsdaten.Rows.Count > 0 Then 'Wenn Rechnungsdaten gefunden wurden
            For i = 0 To dtRechnungsdaten.Rows.Count - 1 'Rechnungsdaten jede Zeile durchgehen
                Dim row_current As DataRow = dtRechnungsdaten.Rows(i) 'Aktueller Datensatz setzen

                'Handelt es sich um selbe Bundlenummer wie vorher? Wenn Ja, dann den Preis des vorherigen Buchs hochrechnen. Kein neues Buch anlegen!
                If row_before IsNot Nothing AndAlso objectbefore IsNot Nothing AndAlso row_before("BundleArtikel") = row_current("BundleArtikel") AndAlso row_current("BundleArtikel").ToString <> "" Then
                    objectbefore.Einzelpreis += row_current("VK")
                Else 'Wenn es ein ganz anderes Buch ist (oder kein Bundlebuch), dann ein neues Buch-Model angelegt und mit Kassendaten gefüllt.
                    Dim Buch As New LgBuchModel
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
        Dim listeKasseRechnung As New List(Of LgBuchModel)
        listeKasseRechnung.AddRange(listeKassendaten) 'Kassendaten hinzufügen
        listeKasseRechnung.AddRange(listeRechnungsdaten) 'Rechnungsdaten hinzufügen
        'Liste nach Datum sortieren, da Export nach Datum sortiert erwartet wird
        listeKasseRechnung = listeKasseRechnung.OrderBy(Function(n) n.LiBraSDatum).Select(Function(n) n).ToList

        'Export aufrufen
        If listeKasseRechnung.Count > 0 Then
            If Export(listeKasseRechnung, ExportFilepath) = True Then
                If UploadData(ExportFilepath) = True Then
                    'Bis zu welchem Datum wurden die Verkaufsdaten erfolgreich gesendet?
                    AnlegenVerkaufGesendetAn(VonDatum, BisDatum, VerkaufsdatenGesendetAn.LgBuch)
                    Return True
                End If
            End If
        Else
            ' An empty period counts as success but writes no file and records no sent period.
            Return True
        End If
        Return False
    End Function


    Private Shared Function Export(lst As List(Of LgBuchModel), ExportFilepath As String) As Boolean
        If lst IsNot Nothing AndAlso lst.Count > 0 Then
            Try
                Logging.Info(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten LgBuch werden exportiert - Gefundene Datensätze: {lst.Count.ToString}")
                ' Export deletes any existing file first. Any exception makes it return False
                ' without logging.
                If Directory.Exists(Path.GetDirectoryName(ExportFilepath)) = False Then 'Prüfe ob Verzeichnis existiert
                    Directory.CreateDirectory(Path.GetDirectoryName(ExportFilepath))
                End If
                If File.Exists(ExportFilepath) = True Then 'Prüfe ob Datei existiert
                    File.Delete(ExportFilepath)
                End If

                Dim lines As New StringBuilder
                For Each it As LgBuchModel In lst
                    ' getLine returns an empty string for an entry it cannot format. That entry is
                    ' left out of the file but still counted in the log line above.
                    lines.Append(it.getLine)
                Next
                ' ASCII is enough because every field holds only digits, spaces, signs, pipes and
                ' the letters B or R.
                System.IO.File.WriteAllText(ExportFilepath, lines.ToString, System.Text.Encoding.ASCII)

                Return True
            Catch ex As Exception
                Return False
            End Try
        Else
            Return True
        End If
    End Function

    Private Shared Function UploadData(ExportFile As String)
        Logging.Info(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten LgBuch werden hochgeladen. Dateiname: {ExportFile}")
        Dim FTP As New LibrasFTPDLL.LibrasFTPDLL
        ' The online path is appended after a slash and is not checked above, so an empty value
        ' uploads to "host/".
        FTP.Hostname(Variables.GlobalVar.LgBuch_Hostname & "/" & Variables.GlobalVar.LgBuch_OnlinePfad)
        FTP.Username(Variables.GlobalVar.LgBuch_Username)
        FTP.Password(Variables.GlobalVar.LgBuch_Password)
        If FTP.ftpUpload(ExportFile, True, False, False) = LibrasFTP_ReturnCode.FTPUploadOK Then
            Logging.Info(Logging.LibrasModul.KBL_Orderman, $"Verkaufsdaten LgBuch erfolgreich hochgeladen. Dateiname: {ExportFile}")
            Return True
        End If
        Return False
    End Function

End Class
