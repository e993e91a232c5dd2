' Exports invoice data for a date range into a folder as a GoBD data package. The export first
' makes sure the folder exists, then writes an embedded schema resource and an index.xml built by
' IndexXMLCreator. It then loads invoice header rows and position rows from the database and
' writes each set as a semicolon-separated CSV file. The two loader functions return a
' GoBDExportResult, and Export_GoBD_Daten checks its OK flag before writing each file. A two-step
' progress window is shown while loading and is closed on every return that follows its Show call.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis

Namespace Dsfinvk
Public Class GoBD_Export


    ''' <summary>
    ''' Carries the outcome of one database load: the CSV text, whether loading succeeded, and a
    ''' message that is filled only when the CSV conversion throws.
    ''' </summary>
    Private Structure GoBDExportResult

        Public ExportText As String
        Public OK As Boolean
        Public Message As String

    End Structure


    ''' <summary>
    ''' Returns False when the folder cannot be created or a load fails, and True otherwise. A
    ''' failed CSV write is shown and logged but still ends in True. An exception from writing
    ''' index.xml is not caught here and reaches the caller.
    ''' </summary>
    Public Function Export_GoBD_Daten(VonDatum As Date, BisDatum As Date, ExportPfad As String) As Boolean

        ' The folder is created on demand. If that fails, the export stops before anything is
        ' written and before the progress window exists.
        If Not System.IO.Directory.Exists(ExportPfad) Then
            Try
                System.IO.Directory.CreateDirectory(ExportPfad)
            Catch ex As Exception
                MsgBox($"Fehler beim GoBD Export. Der gewählte Export-Pfad kann nicht erzeugt werden. ({ExportPfad})")
                Logging.Alert(Logging.LibrasModul.POS, $"Fehler beim GoBD Export. Der gewählte Export-Pfad kann nicht erzeugt werden. ({ExportPfad})", ex)
                Return False
            End Try

        End If

        ' WriteXmlSchema catches and reports its own errors, so a missing or unwritable schema
        ' does not stop the data export.
        WriteXmlSchema(ExportPfad)
        System.IO.File.WriteAllText(System.IO.Path.Combine(ExportPfad, "index.xml"), IndexXMLCreator.GetIndexXmlTextRechnung(VonDatum, BisDatum))

        ' MaxValue 2 matches the two loading steps. Each step increments CurrentValue before its
        ' query runs, so the bar reads 1 of 2 while headers load and 2 of 2 while positions load.
        Dim Fortschritt As New FortschrittAnzeige("Rechnungen werden geladen", False) With {.MaxValue = 2}
        Fortschritt.CurrentValue += 1
        Fortschritt.setAktText("Rechnung Grunddaten werden geladen")
        Fortschritt.Show()

        Dim Datenbankzugriff = GetKleinteilKopfCSV(VonDatum, BisDatum)

        ' A failed header load aborts the export, so no positions file is written without its
        ' headers.
        If Not Datenbankzugriff.OK Then
            Fortschritt.Close()
            MsgBox($"Fehler beim laden der Kopf-Daten. Meldung: {Datenbankzugriff.Message}")
            Logging.Alert(Logging.LibrasModul.POS, $"Fehler beim laden der Kopf-Daten. Meldung: {Datenbankzugriff.Message}")
            Return False
        Else
            ' An existing KleinteilKopf.csv is deleted first so the new export replaces it. A
            ' write error is only reported, and the export goes on to the positions.
            Try
                If System.IO.File.Exists(System.IO.Path.Combine(ExportPfad, "KleinteilKopf.csv")) Then
                    System.IO.File.Delete(System.IO.Path.Combine(ExportPfad, "KleinteilKopf.csv"))
                End If
                System.IO.File.WriteAllText(System.IO.Path.Combine(ExportPfad, "KleinteilKopf.csv"), Datenbankzugriff.ExportText)
            Catch ex As Exception
                MsgBox($"KleinteilKopf.csv konnte nicht geschrieben werden. Grund:{vbCrLf}{ex.Message}")
                Logging.Alert(Logging.LibrasModul.POS, $"KleinteilKopf.csv konnte nicht geschrieben werden.", ex)
            End Try



            Fortschritt.CurrentValue += 1
            Fortschritt.setAktText("Rechnung Positionsdaten werden geladen")

            ' The positions are loaded with the same date range, so they belong to the headers
            ' just written.
            Dim Datenbankzugriff_position = GetKleinteilElementeCSV(VonDatum, BisDatum)

            If Not Datenbankzugriff_position.OK Then
                Fortschritt.Close()
                MsgBox($"Fehler beim laden der Kopf-Daten. Meldung: {Datenbankzugriff_position.Message}")
                Logging.Alert(Logging.LibrasModul.POS, $"Fehler beim laden der Kopf-Daten. Meldung: {Datenbankzugriff_position.Message}")
                Return False
            Else

                ' Same replace-and-report handling as for the header file. The progress window is
                ' closed afterwards whether or not the write succeeded.
                Try
                    If System.IO.File.Exists(System.IO.Path.Combine(ExportPfad, "KleinteilElemente.csv")) Then
                        System.IO.File.Delete(System.IO.Path.Combine(ExportPfad, "KleinteilElemente.csv"))
                    End If
                    System.IO.File.WriteAllText(System.IO.Path.Combine(ExportPfad, "KleinteilElemente.csv"), Datenbankzugriff_position.ExportText)
                Catch ex As Exception
                    MsgBox($"KleinteilElemente.csv konnte nicht geschrieben werden. Grund:{vbCrLf}{ex.Message}")
                    Logging.Alert(Logging.LibrasModul.POS, $"KleinteilElemente.csv konnte nicht geschrieben werden.", ex)
                End Try

                Fortschritt.Close()
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Scans all manifest resources of this assembly and copies each one whose name ends with the
    ''' schema file name into the export folder, replacing any existing file. Resources with empty
    ''' content are skipped. Errors are shown and logged, never rethrown.
    ''' </summary>
    Private Sub WriteXmlSchema(ExportPfad As String)

        Dim SchemaName = "gdpdu-01-08-2002.dtd"

        Try
            Dim asm = System.Reflection.Assembly.GetExecutingAssembly()
            Dim resources = asm.GetManifestResourceNames().ToList()
            For Each res In resources
                ' EndsWith is used because manifest resource names carry a namespace and folder
                ' prefix in front of the file name.
                If res.EndsWith(SchemaName) Then
                    Using stream = asm.GetManifestResourceStream(res)
                        Using reader = New IO.StreamReader(stream)

                            Dim content = reader.ReadToEnd()
                            If content IsNot Nothing AndAlso content <> "" Then
                                If System.IO.File.Exists(System.IO.Path.Combine(ExportPfad, SchemaName)) Then
                                    System.IO.File.Delete(System.IO.Path.Combine(ExportPfad, SchemaName))
                                End If

                                System.IO.File.WriteAllText(System.IO.Path.Combine(ExportPfad, SchemaName), content)

                            End If

                        End Using
                    End Using
                End If
            Next

        Catch ex As Exception
            MsgBox($"{SchemaName} konnte nicht geschrieben werden. Grund:{vbCrLf}{ex.Message}")
            Logging.Alert(Logging.LibrasModul.POS, $"{SchemaName} konnte nicht geschrieben werden.", ex)
        End Try

    End Sub


    ''' <summary>
    ''' Reads the headers whose InAktiv is non-zero and whose Art is one of the listed values, with
    ''' the invoice date inside the range. Both range ends are inclusive. OK stays False when
    ''' GetData returns Nothing or the query throws, and in both cases Message stays empty.
    ''' </summary>
    Private Function GetKleinteilKopfCSV(VonDatum As Date, BisDatum As Date) As GoBDExportResult

        Dim Res As New GoBDExportResult() With {.OK = False}

        Try

            ' CONVERT style 112 turns each date column into eight-digit year-month-day text, so
            ' the CSV holds a fixed date format. The amount columns are renamed to EndBetrag
            ' names, and InAktiv is exported as VorgangFestgeschrieben.
            Dim dt As DataTable = SQLConnect.GetData(New SqlClient.SqlCommand($"SELECT  Nummer, Bezeichnung, RechnungNummer, LieferscheinNummer,Gruppe, KundenNummer,
                                                            Anrede, Name1, Name2, Name3, Strasse, PLZ, Ort, CONVERT(CHAR(8),[ErfassungsDatum],112) as ErfassungsDatum, CONVERT(CHAR(8),[RechungsDatum],112) as RechnungsDatum,CONVERT(CHAR(8),[BuchnungsDatum],112)  as Buchungsdatum, LS_Gedruckt,
                                                            RG_Gedruckt, Rabatt, Skonto, Art, VorgangsNummer, RGGutschriftsNummer, Druckwährung, Suchname, CONVERT(CHAR(8),[Gedruckt_Am],112) as GedrucktAm, Land,
                                                            AllgemeinBetrag as EndBetrag, AllgemeinBetrag_ohne as EndBetrag_ohne, AllgemeinBetrag_halb as EndBetrag_halb, AllgemeinBetrag_voll as EndBetrag_voll,
                                                            InAktiv as VorgangFestgeschrieben
                                                            FROM KleinteilKopf 
                                                            where InAktiv<>0 AND Art IN (1,2,3,5,6,8) 
                                                            AND Rechungsdatum>='{UtilDate.DateToSQLFormat(VonDatum)}'
                                                            AND Rechungsdatum<='{UtilDate.DateToSQLFormat(BisDatum)}'
                                                            ORDER BY Nummer ASC", Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)

            If dt IsNot Nothing Then

                Try
                    ' DataTableExport.ToCSV turns the table into text with ";" as the separator.
                    ' Only a failure at this step sets Message.
                    Res.ExportText = DataTableExport.ToCSV(dt, ";")
                    Res.OK = True

                Catch ex As Exception
                    Res.OK = False
                    Res.Message = ex.Message
                End Try
            End If

        Catch ex As Exception
            Res.OK = False
        End Try

        Return Res
    End Function

    ''' <summary>
    ''' Reads the position rows by joining them to their header through KopfNummer = Nummer. The
    ''' header filter is repeated, so only positions of headers that the header export includes are
    ''' selected.
    ''' </summary>
    Private Function GetKleinteilElementeCSV(VonDatum As Date, BisDatum As Date) As GoBDExportResult

        Dim Res As New GoBDExportResult() With {.OK = False}

        Try


            ' Rows are ordered by the header number, matching the header file's order, so the
            ' positions of each invoice come out in one block.
            Dim dt As DataTable = SQLConnect.GetData(New SqlClient.SqlCommand($"SELECT ke.KopfNummer, ke.LaufendeNummer, ke.PositionsNummer, ke.Stueck, ke.MatchCode, ke.Bezeichnung, ke.Bemerkung,
                                                            ke.MWST, ke.MwstSatz, ke.VK1, ke.VK2, ke.Rabatt, ke.EK, ke.ReservierungsNummer, ke.VorgangsArtikel, ke.BundleArtikel
                                                            FROM KleinteilElemente as ke INNER JOIN KleinteilKopf as kk ON ke.Kopfnummer = kk.Nummer
                                                            where kk.InAktiv<>0 AND kk.Art IN (1,2,3,5,6,8) 
                                                            AND kk.Rechungsdatum>='{UtilDate.DateToSQLFormat(VonDatum)}'
                                                            AND kk.Rechungsdatum>='{UtilDate.DateToSQLFormat(VonDatum)}'
                                                            AND kk.Rechungsdatum<='{UtilDate.DateToSQLFormat(BisDatum)}'
                                                            Order BY kk.Nummer ASC", Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)

            If dt IsNot Nothing Then

                Try
                    ' Uses the same semicolon separator as the header file, so both CSVs can be
                    ' read with the same settings.
                    Res.ExportText = DataTableExport.ToCSV(dt, ";")

                    Res.OK = True

                Catch ex As Exception
                    Res.OK = False
                    Res.Message = ex.Message
                End Try
            End If

        Catch ex As Exception
            Res.OK = False
        End Try

        Return Res
    End Function

End Class
End Namespace
