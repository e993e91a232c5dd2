' Moves time bookings from an external source into the ZeitErf_TOMTOMBuchungen table, one insert
' per booking, taking them either from the Export_Zeiterfassung table or from the Velbefen web
' service, depending on a setting. Both paths run the same steps for each booking. A regie number
' that belongs to a project is rewritten to that project. An order number that cannot be found is
' cleared. Break hours, a shortened remark, a fallback wage type and the hourly wage cost are
' worked out before the row is inserted. After import the source bookings are removed, and below a
' module level an Access macro is run.
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

Public Class ZeitErfVelbefenImport
    ''' <summary>
    ''' Gives the table source its connection when Import receives none.
    ''' </summary>
    Private VelbefenConnection As New ZeitErfVelbefenConnect

    ''' <summary>
    ''' Supplies both the web service client and the login passed to each service call.
    ''' </summary>
    Private objVelbefenServiceProvider As New ServiceProvider

    ''' <summary>
    ''' Errors are not raised to the caller; each path catches them and shows them in a message box.
    ''' </summary>
    Public Sub Import(Optional ByVal neueZF As Boolean = False, Optional ByVal conString As SqlClient.SqlConnection = Nothing)

        Try

            Dim dtBuchung As New DataTable
            Dim conToZF As SqlConnection
            Dim sqlSelect As SqlCommand
            Dim datAbfrage As SqlDataAdapter

            Dim Count As Integer
            Dim Kostenart As Integer

            ' Only a setting value other than "1" reads from the Export_Zeiterfassung table, so
            ' "1" or the supplied default selects the web service path below.
            If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
                ' A passed connection is used for the source; without one the Velbefen connection
                ' is used. The same connection is reopened later for the truncate.
                If Not conString Is Nothing Then
                    conToZF = conString
                Else
                    conToZF = VelbefenConnection.GetConnection
                End If

                ' The connection is held only for the read; it is closed right after Fill and
                ' opened again only for the truncate.
                conToZF.Open()

                sqlSelect = New SqlCommand
                sqlSelect.Connection = conToZF
                sqlSelect.CommandText = _
                    "SELECT ID,RechnerID,Auswahl,Art,VorgangsNr,MonteurNr," & _
                    "MonteurName,FahrzeugNr,KundenNr,Kunden_Gruppe,Datum," & _
                    "ZeitVon,ZeitBis,Stunden,Bemerkung,Kostenstelle,Lohnart," & _
                    "Multi,Lohnkosten,Typ,TagesIstAZ,Taetigkeit," & _
                    " ZeitErfSonderTypen, AusloeseID" & _
                    " FROM Export_Zeiterfassung"

                datAbfrage = New SqlDataAdapter(sqlSelect)

                datAbfrage.Fill(dtBuchung)
                conToZF.Close()

                Count = 0

                ' The fetched DataTable rows are rewritten in place (Art, VorgangsNr, Bemerkung)
                ' before their values are copied into the insert.
                For Each row As DataRow In dtBuchung.Rows
                    ' Keeps only hour and minute, so seconds are dropped, and anchors the time on
                    ' 1899-12-30, the zero date of Access date/time values; for example 08:05:40
                    ' becomes 1899-12-30 08:05:00.
                    Dim datumZeitVon As String = "1899-12-30 " & CDate(row("ZeitVon")).Hour.ToString & ":" & CDate(row("ZeitVon")).Minute.ToString & ":00"
                    Dim ZeitBeginn As DateTime = DateTime.Parse(datumZeitVon)
                    Dim datumZeitBis As String = "1899-12-30 " & CDate(row("ZeitBis")).Hour.ToString & ":" & CDate(row("ZeitBis")).Minute.ToString & ":00"
                    Dim ZeitEnde As DateTime = DateTime.Parse(datumZeitBis)
                    ' Bookings without an order number skip the check and are imported with their
                    ' Art and VorgangsNr unchanged.
                    If Not String.IsNullOrEmpty(CStr(row("VorgangsNr"))) Then
                        If row("Art") = "R" Then
                            Dim tbV As New DataTable
                            ' A regie booking ("R") whose KleinteilKopf entry carries a project
                            ' number is moved to that project, and the old number is kept in the
                            ' remark.
                            tbV = ZeitErfConnect.SqlConnector.GetData("SELECT ProjektNummer FROM KleinteilKopf WHERE Nummer = '" & CStr(row("VorgangsNr")).Replace("'", "''") & "'")
                            If tbV.Rows.Count > 0 Then
                                If Not UtilString.IsStringLeer(tbV.Rows(0)("ProjektNummer")) Then
                                    row("Bemerkung") = row("Bemerkung") & " RegieNummer: " & row("VorgangsNr")
                                    row("VorgangsNr") = tbV.Rows(0)("ProjektNummer")
                                    row("Art") = "P"
                                    ' If the project number taken over does not exist as a project
                                    ' order, both Art and VorgangsNr are cleared, so the booking
                                    ' is imported without an order.
                                    If Not Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AuftragExist(CStr(row("VorgangsNr"))) Then
                                        row("Art") = ""
                                        row("VorgangsNr") = ""
                                    End If
                                End If
                            End If

                            If Not Quatero.Regieauftrag.Datenzugriff.evrovanRegieauftrag.AuftragExist(CStr(row("VorgangsNr"))) Then
                                row("Art") = ""
                                row("VorgangsNr") = ""
                            End If

                        Else
                            ' Every Art other than "R" is checked as a project order number.
                            If Not Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftrag.AuftragExist(CStr(row("VorgangsNr"))) Then
                                row("Art") = ""
                                row("VorgangsNr") = ""
                            End If
                        End If
                    End If
                    ' A fresh insert is built for each booking; fields that are never added are
                    ' not written.
                    Dim db As New SqlShortInsert("ZeitErf_TOMTOMBuchungen")

                    ' RechnerID from the source is replaced by the id of the computer running the
                    ' import.
                    db.AddFeldWithValue("RechnerID", ZeitErfConnect.SqlConnector.GetSqlComputerId())
                    db.AddFeldWithValue("Auswahl", row("Auswahl"))
                    db.AddFeldWithValue("Art", row("Art"))
                    ' The order number is cut to 20 characters.
                    db.AddFeldWithValue("VorgangsNr", Left(CStr(row("VorgangsNr")), 20))
                    db.AddFeldWithValue("MonteurNr", row("MonteurNr"))
                    db.AddFeldWithValue("MonteurName", row("MonteurName"))
                    db.AddFeldWithValue("FahrzeugNr", row("FahrzeugNr"))
                    db.AddFeldWithValue("KundenNr", row("KundenNr"))
                    db.AddFeldWithValue("Kunden_Gruppe", row("Kunden_Gruppe"))
                    db.AddFeldWithValue("Datum", row("Datum"))
                    db.AddFeldWithValue("ZeitVon", ZeitBeginn)
                    db.AddFeldWithValue("ZeitBis", ZeitEnde)
                    ' A Kostenstelle with no match in Kostenstellen gives -1, which later selects
                    ' the "other" wage type in the fallback below.
                    Kostenart = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Kostenart FROM Kostenstellen WHERE KostenStelle = '" & UtilString.NZ(row("Kostenstelle")).Replace("'", "''") & "'"), -1)

                    ' For Kostenart 16 the booked hours are stored as a negative break with zero
                    ' working hours; for example Stunden 0.5 becomes Pause -0.5 and Stunden 0.
                    If Kostenart = 16 Then
                        db.AddFeldWithValue("Pause", (-1 * row("Stunden")))
                        db.AddFeldWithValue("Stunden", 0)
                    Else
                        db.AddFeldWithValue("Stunden", row("Stunden"))

                        ' A Pause column in the source is taken over with its sign flipped;
                        ' without one, the break is derived from the time span.
                        If row.Table.Columns.Contains("Pause") Then
                            db.AddFeldWithValue("Pause", (-1 * row("Pause")))
                        Else
                            If ZeitBeginn.Equals("") Or ZeitEnde.Equals("") Then
                                Return
                            End If

                            Dim vonZeit As DateTime = UtilDate.NZ(ZeitBeginn)
                            Dim bisZeit As DateTime = UtilDate.NZ(ZeitEnde)
                            Dim von As DateTime = UtilDate.NZ("00:00")
                            Dim bis As DateTime = UtilDate.NZ("23:59")
                            Dim brutto As Double

                            ' An end time of 00:00 is measured against 23:59 plus one minute, so a
                            ' shift ending at midnight counts up to the end of the day.
                            If bisZeit.TimeOfDay = von.TimeOfDay Then
                                brutto = Math.Round((bis.Subtract(vonZeit).TotalMinutes + 1) / 60, 2)
                            Else
                                brutto = Math.Round(bisZeit.Subtract(vonZeit).TotalMinutes / 60, 2)
                            End If

                            ' The break is the gross span minus the booked hours, rounded to two
                            ' places; for example 08:00 to 16:30 gives 8.5 gross, and with Stunden
                            ' 8.0 the Pause is 0.5.
                            Dim pausezeit As Double = Math.Round((brutto - UtilDouble.NZ(row("Stunden"))), 2)

                            db.AddFeldWithValue("Pause", pausezeit)
                        End If
                    End If

                    Dim tmp As String = row("Taetigkeit")
                    Dim tmp2 As String = row("Bemerkung")
                    Dim bemKomplett As String = ""
                    ' Taetigkeit and Bemerkung share 50 characters. If Taetigkeit has 24 or more
                    ' characters, both are cut to 24, which gives 24 + "; " + 24 = 50. Otherwise
                    ' the remark is cut to 48 minus the Taetigkeit length; for example Taetigkeit
                    ' "Montage" (7) leaves 41 characters of remark.
                    If tmp.Length >= 24 Then
                        tmp = Left(tmp, 24)
                        tmp2 = Left(tmp2, 24)
                    Else
                        tmp2 = Left(tmp2, 48 - tmp.Length)
                    End If
                    ' With an empty Taetigkeit, bemKomplett stays empty, so an empty Bemerkung is
                    ' inserted.
                    If Not tmp.Equals("") Then
                        bemKomplett = tmp2 & "; " & tmp
                    End If

                    db.AddFeldWithValue("Bemerkung", Left(bemKomplett, 50))


                    ' A wage type of 0 or one that cannot be converted falls back to a setting
                    ' chosen by Kostenart: 0 and 7 use the work setting, 17 the travel setting,
                    ' and every other value, including -1, the "other" setting.
                    Dim lohnart As Integer = UtilInt.Convert(row("Lohnart"), 0)
                    If lohnart = 0 Then

                        Select Case Kostenart
                            Case 0, 7
                                lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_LSArbeits_Lohnart", "0"), 0)
                            Case 17
                                lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_LSAnfahrt_Lohnart", "0"), 0)
                            Case Else
                                lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_LSSonsige_Lohnart", "0"), 0)
                        End Select
                    End If

                    db.AddFeldWithValue("Kostenstelle", row("Kostenstelle"))
                    db.AddFeldWithValue("Lohnart", lohnart)

                    ' A Multi of 0 is stored as 1.
                    db.AddFeldWithValue("Multi", IIf(row("Multi") = 0, 1, row("Multi")))
                    ' MonteurNr must convert to Integer; a value that does not convert ends the
                    ' whole import in the outer catch.
                    db.AddFeldWithValue("Lohnkosten", getLohnkosten(CType(row("MonteurNr"), Integer)))
                    db.AddFeldWithValue("Typ", row("Typ"))
                    db.AddFeldWithValue("ZeitErfSonderTypen", row("ZeitErfSonderTypen"))

                    db.AddFeldWithValue("TagesIstAZ", row("TagesIstAZ"))
                    ' AusloeseID is only written when it is 0 or greater, so -1 marks a booking
                    ' without one.
                    If row("AusloeseID") > -1 Then
                        db.AddFeldWithValue("AusloeseID", row("AusloeseID"))
                    End If

                    ' A failing insert leaves the loop and goes to the outer catch, so the
                    ' truncate below is skipped and the source table is kept whole.
                    db.Execute()
                    Count += 1
                Next

                ' The source is emptied only after at least one booking was inserted, so an empty
                ' source is never truncated.
                If Count > 0 Then

                    conToZF.Open()
                    Dim sqlDelete As New SqlCommand
                    sqlDelete.Connection = conToZF
                    sqlDelete.CommandText = "TRUNCATE TABLE Export_Zeiterfassung"
                    sqlDelete.ExecuteNonQuery()
                    conToZF.Close()
                    ' The Access macro is run only while the EvrovanModul_Zeiterfassung value is
                    ' below 12 and the app is not in test mode; any error from it is ignored.
                    If UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Wert FROM Vorgaben WHERE Feldname = 'EvrovanModul_Zeiterfassung'")) < 12 Then
                        Try
                            If Basis.App.CheckIsTest() = False Then
                                Basis.App.AccessApplication.Run("Open_Zf_Nodes", "Mobile Zeiten")
                            End If
                        Catch ex As Exception

                        End Try

                    End If

                End If
            Else

                '-------------- Velbefen Webservice -----------------
                Try
                    ' The client and the login come from the same provider and are used for both
                    ' the fetch and the delete.
                    Dim service As VelbefenService.ServiceSoapClient = objVelbefenServiceProvider.GetVelbefenClient()

                    ' Fetches all exported bookings; those inserted successfully are collected in
                    ' erfasste so that only they are deleted on the service.
                    Dim zeiten = service.GetEvrovanExportZeiten(objVelbefenServiceProvider.GetLogin)
                    Dim erfasste = New List(Of VelbefenService.ZeitE)


                    For Each zeitE In zeiten
                        'Zeiten erstellen bzw. in ein von Access grades Format bringen
                        Dim von As New DateTime(1899, 12, 30, zeitE.Von.Hour, zeitE.Von.Minute, zeitE.Von.Second)
                        ' Unlike the table path, seconds are kept here.
                        Dim bis As New DateTime(1899, 12, 30, zeitE.Bis.Hour, zeitE.Bis.Minute, zeitE.Bis.Second)

                        'Artikel erkennen, kann auch ohne importiert werden
                        If Not String.IsNullOrEmpty(zeitE.VorgangsNr) Then
                            ' Same order check as the table path, but it runs as direct SQL counts
                            ' on Auftrag and KleinteilKopf, and Art is cleared to Nothing instead
                            ' of "".
                            If zeitE.Art = "R" Then
                                Dim tbV As New DataTable
                                tbV = ZeitErfConnect.SqlConnector.GetData("SELECT ProjektNummer FROM KleinteilKopf WHERE Nummer = '" & zeitE.VorgangsNr.Replace("'", "''") & "'")
                                If tbV.Rows.Count > 0 Then
                                    If Not UtilString.IsStringLeer(tbV.Rows(0)("ProjektNummer")) Then
                                        zeitE.Bemerkung = zeitE.Bemerkung & " RegieNummer: " & zeitE.VorgangsNr
                                        zeitE.VorgangsNr = CStr(tbV.Rows(0)("ProjektNummer"))
                                        zeitE.Art = "P"c
                                        ' Converts the count comparison to Boolean; a project
                                        ' number with no Auftrag row clears both Art and
                                        ' VorgangsNr.
                                        If Not UtilBool.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Count(AuftragNr) FROM Auftrag WHERE AuftragNr='" & zeitE.VorgangsNr.Replace("'", "''") & "'") > 0, False) Then
                                            zeitE.Art = Nothing
                                            zeitE.VorgangsNr = ""
                                        End If
                                    End If
                                End If

                                ' Checked only while Art is still "R", so a booking already moved
                                ' to a project is not tested against KleinteilKopf.
                                If zeitE.Art = "R" AndAlso Not UtilBool.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Count(Nummer) FROM KleinteilKopf WHERE Nummer='" & zeitE.VorgangsNr.Replace("'", "''") & "'") > 0, False) Then
                                    zeitE.Art = Nothing
                                    zeitE.VorgangsNr = ""
                                End If
                            Else
                                If Not UtilBool.Convert(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Count(AuftragNr) FROM Auftrag WHERE AuftragNr='" & zeitE.VorgangsNr.Replace("'", "''") & "'") > 0, False) Then
                                    zeitE.Art = Nothing
                                    zeitE.VorgangsNr = ""
                                End If
                            End If
                        End If

                        Dim db As New SqlShortInsert("ZeitErf_TOMTOMBuchungen")

                        db.AddFeldWithValue("RechnerID", ZeitErfConnect.SqlConnector.GetSqlComputerId())
                        db.AddFeldWithValue("Auswahl", zeitE.Auswahl)
                        ' When the order number has been cleared or was empty, Art is not written
                        ' at all.
                        If Not String.IsNullOrEmpty(zeitE.VorgangsNr) Then
                            db.AddFeldWithValue("Art", zeitE.Art)
                        End If
                        db.AddFeldWithValue("VorgangsNr", Left(zeitE.VorgangsNr, 20))
                        db.AddFeldWithValue("MonteurNr", zeitE.MonteurNr)
                        db.AddFeldWithValue("MonteurName", zeitE.MonteurName)
                        ' FahrzeugNr is written only when the service supplies one.
                        If zeitE.FahrzeugNr IsNot Nothing Then
                            db.AddFeldWithValue("FahrzeugNr", zeitE.FahrzeugNr)
                        End If
                        db.AddFeldWithValue("KundenNr", zeitE.KundenNr)
                        db.AddFeldWithValue("Kunden_Gruppe", zeitE.KundenGruppe)
                        db.AddFeldWithValue("Datum", zeitE.Datum)
                        db.AddFeldWithValue("ZeitVon", von)
                        db.AddFeldWithValue("ZeitBis", bis)

                        ' Same Kostenart lookup as the table path; no match gives -1.
                        Dim kostenArtWeb As Integer = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Kostenart FROM Kostenstellen WHERE KostenStelle = '" & UtilString.NZ(zeitE.Kostenstelle).Replace("'", "''") & "'"), -1)

                        ' As in the table path, Kostenart 16 turns Summe into a negative break
                        ' with zero hours; other kinds always derive the break from the span,
                        ' because the service supplies no break value.
                        If kostenArtWeb = 16 Then
                            db.AddFeldWithValue("Pause", (-1 * zeitE.Summe))
                            db.AddFeldWithValue("Stunden", 0)
                        Else
                            db.AddFeldWithValue("Stunden", zeitE.Summe)

                            Dim vonZeit As DateTime = UtilDate.NZ(von)
                            Dim bisZeit As DateTime = UtilDate.NZ(bis)
                            Dim vonStunden As DateTime = UtilDate.NZ("00:00")
                            Dim bisStunden As DateTime = UtilDate.NZ("23:59")
                            Dim brutto As Double

                            ' Midnight end handling and rounding match the table path; for example
                            ' 07:00 to 15:45 with Summe 8.0 gives 8.75 gross and a break of 0.75.
                            If bisZeit.TimeOfDay = vonStunden.TimeOfDay Then
                                brutto = Math.Round((bisStunden.Subtract(vonZeit).TotalMinutes + 1) / 60, 2)
                            Else
                                brutto = Math.Round(bisZeit.Subtract(vonZeit).TotalMinutes / 60, 2)
                            End If

                            Dim pausezeit As Double = Math.Round((brutto - UtilDouble.NZ(zeitE.Summe)), 2)

                            db.AddFeldWithValue("Pause", pausezeit)
                        End If

                        Dim tmp2 As String = zeitE.Taetigkeit
                        Dim bemerkung1 As String = zeitE.Bemerkung
                        Dim bemerkung2 As String = ""

                        ' Here the remark and Taetigkeit share 300 characters. At 24 or more
                        ' characters of Taetigkeit, each part is cut to 149, so 149 + "; " + 149 =
                        ' 300. Otherwise the remark is cut to 298 minus the Taetigkeit length. An
                        ' empty Taetigkeit again leaves the remark empty.
                        If tmp2.Length >= 24 Then
                            tmp2 = Left(tmp2, 149)
                            bemerkung1 = Left(bemerkung1, 149)
                        Else
                            bemerkung1 = Left(bemerkung1, 298 - tmp2.Length)
                        End If
                        If Not tmp2.Equals("") Then
                            bemerkung2 = bemerkung1 & "; " & tmp2
                        End If

                        db.AddFeldWithValue("Bemerkung", Left(bemerkung2, 300))

                        ' The wage type fallback matches the table path but uses kostenArtWeb.
                        Dim lohnart As Integer = UtilInt.Convert(zeitE.Lohnart, 0)
                        If lohnart = 0 Then

                            Select Case kostenArtWeb
                                Case 0, 7
                                    lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_LSArbeits_Lohnart", "0"), 0)
                                Case 17
                                    lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_LSAnfahrt_Lohnart", "0"), 0)
                                Case Else
                                    lohnart = UtilInt.NZ(Vorgabe.GetVorgabewert("ZF_LSSonsige_Lohnart", "0"), 0)
                            End Select
                        End If

                        db.AddFeldWithValue("Kostenstelle", zeitE.Kostenstelle)
                        db.AddFeldWithValue("Lohnart", lohnart)
                        ' The service's Prozent fills Multi, and 0 is stored as 1.
                        db.AddFeldWithValue("Multi", IIf(zeitE.Prozent = 0, 1, zeitE.Prozent))
                        db.AddFeldWithValue("Lohnkosten", getLohnkosten(zeitE.MonteurNr))
                        db.AddFeldWithValue("Typ", zeitE.Typ)
                        db.AddFeldWithValue("ZeitErfSonderTypen", zeitE.ZeitSonderTyp)
                        db.AddFeldWithValue("TagesIstAZ", zeitE.TagesIstAZ)

                        ' As in the table path, only AusloeseID values of 0 and above are written.
                        If zeitE.AusloeseID > -1 Then
                            db.AddFeldWithValue("AusloeseID", zeitE.AusloeseID)
                        End If
                        ' A failed insert skips only that booking; it is not added to erfasste, so
                        ' it stays on the service for the next import.
                        Try
                            db.Execute()
                            erfasste.Add(zeitE)

                        Catch ex As Exception

                        End Try

                    Next

                    'Erfasste Labei löschen
                    Dim arr_erfasste = erfasste.ToArray
                    ' Sends only the bookings that were inserted; this runs even when the list is
                    ' empty.
                    service.DeleteEvrovanZeiten(objVelbefenServiceProvider.GetLogin, arr_erfasste)

                    If UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Wert FROM Vorgaben WHERE Feldname = 'EvrovanModul_Zeiterfassung'")) < 12 Then
                        Try
                            If Basis.App.CheckIsTest() = False Then
                                Basis.App.AccessApplication.Run("Open_Zf_Nodes", "Mobile Zeiten")
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                Catch ex As Exception
                    ' Any failure in the web path, including the fetch or the delete, ends here
                    ' and keeps the outer catch from running.
                    MsgBox(ex.Message, , "WebFehler Import")
                End Try

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the hourly wage cost from the Adressen entry with this number in group 4; a missing
    ''' value goes through UtilDouble.NZ.
    ''' </summary>
    Private Function getLohnkosten(ByVal MNr As Integer) As Double
        getLohnkosten = UtilDouble.NZ(ZeitErfConnect.SqlConnector.DLookUp("LohnkostenProStunde", "Adressen", "Nummer=" & MNr & " AND Gruppe = 4"))
    End Function
End Class
