' Loads the cloud access data for the time import and handles the grid's delete, right-click menu
' and date-filter actions on the form. The cloud lookup reads the customer number and key from the
' settings. It then fetches a connection string either by a SQL query or through the SOAP
' registration service, and keeps it in VelbefenConString. Each date filter first clears every
' filter flag and sets exactly one. It then writes the range into FilterDateBeginn and
' FilterDateEnde, updates the status text and the header marker, and reloads through getZeiten.
' The right-click menu reads those same flags to decide which filter entries show a tick.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Zeiterfassung.Velbefen.VelbefenRegService

Partial Public Class MobileZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Returns whether usable cloud access data was found and stores the connection string in
    ''' VelbefenConString. When oeffneVorgaben is True and no access data is set, it opens the
    ''' settings and checks once more.
    ''' </summary>
    Private Function GetVelbefenConString(Optional ByVal oeffneVorgaben As Boolean = True) As Boolean
        ' A failure anywhere in the lookup that no inner handler catches ends here, shows a
        ' connection error and returns False.
        Try
            ' The start connection is created on every path but is only opened and closed in the
            ' SQL branch.
            Dim ZELC As New ZeitErfVelbefenConnect
            Dim Con As SqlConnection = ZELC.GetStartConnection()
            Dim VelbefenKdN As Integer = VorgabeInt.GetVorgabewert("VelbefenKdN", 0)
            Dim VelbefenRegSchlüssel As String = VorgabeStr.GetVorgabewert("VelbefenRegSchluessel", "")
            ' Only this exact pair counts as missing data: key "0" and customer number 0. A key
            ' that falls back to the default "" does not match "0", so that case goes on to the
            ' lookup below.
            If VelbefenRegSchlüssel = "0" AndAlso VelbefenKdN = 0 Then
                syBtnCloudImport.Enabled = False
                lblKeineZugangsdaten.Visible = True
                ' The recursive calls pass False, so the settings dialog opens at most once per
                ' check and the recursion is one level deep.
                If oeffneVorgaben = True Then
                    EvrovanMsgBox.Show("Bitte Evrovan Cloud Zugangsdaten eintragen!", EvrovanMsgBoxStyle.ButtonOKOnly)
                    VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Velbefen", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                    If GetVelbefenConString(False) = True Then
                        Return True
                    End If
                End If
                Return False
            End If

            ' The setting defaults to "1", so the web service path is used unless the setting
            ' holds some other value.
            If Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
                Con.Open()
                Try
                    Dim Cmd As New SqlClient.SqlCommand
                    Cmd.Connection = Con
                    Cmd.CommandText = "SELECT Connection FROM Kundendaten WHERE KNr = @KDNR AND Schluessel = @Schluessel"
                    Cmd.Parameters.AddWithValue("@KDNR", VelbefenKdN)
                    Cmd.Parameters.AddWithValue("@Schluessel", VelbefenRegSchlüssel)
                    ' ExecuteScalar gives the Connection column of the first matching row, or
                    ' Nothing when no row matches both the number and the key.
                    VelbefenConString = Cmd.ExecuteScalar()
                    If VelbefenConString Is Nothing Then
                        ' The second button ("Einstellungen") yields EvrovanYes and opens the
                        ' settings before one more check; "OK" just returns False.
                        Dim Res As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Ihre Kundendaten stimmen nicht, bitte überprüfen Sie die Einstellungen.", EvrovanMsgBoxStyle.ButtonYesNo,
                                                  "Einstellungen", "OK", "Falsche Kundendaten!")
                        If Res = EvrovanMsgBoxResult.EvrovanYes Then
                            VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Velbefen", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                            If GetVelbefenConString(False) = True Then
                                Return True
                            End If
                        End If
                        Return False
                    Else
                        Return True
                    End If
                Catch ex As SqlClient.SqlException
                    MessageBox.Show("Keine Verbindung zum Server!" & vbNewLine & ex.Message,
                            "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                Finally
                    Con.Close()
                End Try
            Else
                ' In the web service path the customer record is fetched by number alone, and the
                ' key is compared on the client side.
                Dim LRSC As VelbefenRegService.KundenRegServiceSoapClient = objVelbefenServiceProvider.GetVelbefenRegClient
                Dim KDDaten As Anwdaten = LRSC.GetKundenDaten(New Login(), VelbefenKdN)
                ' A missing record and a key mismatch both lead to the same "wrong customer data"
                ' prompt.
                If Not KDDaten Is Nothing AndAlso KDDaten.Key = VelbefenRegSchlüssel Then
                    ' An inactive customer returns False straight away, without offering the
                    ' settings dialog.
                    If Not KDDaten.Aktiv Then
                        EvrovanMsgBox.Show("Ihre Kundendaten sind nicht aktiv.", EvrovanMsgBoxStyle.ButtonOKOnly,
                                        "Nicht aktiv")
                        Return False
                    End If
                    VelbefenConString = KDDaten.ConString
                    ' The provider receives the same connection string, so later service calls use
                    ' the customer's connection.
                    objVelbefenServiceProvider.SetConString(VelbefenConString)
                    Return True
                Else
                    Dim Res As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Ihre Kundendaten stimmen nicht, bitte überprüfen Sie die Einstellungen.", EvrovanMsgBoxStyle.ButtonYesNo,
                                        "Einstellungen", "OK", "Falsche Kundendaten!")
                    If Res = EvrovanMsgBoxResult.EvrovanYes Then
                        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Zeiterfassung, "Velbefen", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
                        If GetVelbefenConString(False) = True Then
                            Return True
                        End If
                    End If
                    Return False
                End If
            End If
        Catch exSql As Exception
            MessageBox.Show("Keine Verbindung zum Server!" & vbNewLine & exSql.Message,
                            "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clicking the "no access data" label re-runs the check with the settings dialog allowed and
    ''' enables the import button only on success.
    ''' </summary>
    Private Sub lblKeineZugangsdaten_Click(sender As Object, e As EventArgs) Handles lblKeineZugangsdaten.Click
        If GetVelbefenConString() = True Then
            syBtnCloudImport.Enabled = True
        Else
            syBtnCloudImport.Enabled = False
        End If
    End Sub

    Private Sub cmdAktuallisieren_Click(sender As Object, e As EventArgs) Handles cmdAktuallisieren.Click
        getZeiten()
    End Sub

    ''' <summary>
    ''' Saves the grid first and then counts the marked rows in the table, not in the grid.
    ''' </summary>
    Private Sub cmdDelete_Click(sender As Object, e As EventArgs) Handles cmdDelete.Click
        SaveChanges()
        Dim strMsg As String = ""
        Dim intMarkierte As Integer = ZeitErfConnect.SqlConnector.DCount("ID", _
                                                  "ZeitErf_TOMTOMBuchungen", _
                                                  "Auswahl = 1")
        ' More than one marked row gives the plural question. Otherwise the singular question is
        ' only used when exactly one grid row is selected. For example, one marked row with two
        ' selected grid rows returns without deleting anything.
        If UtilInt.NZ(intMarkierte, 0) > 1 Then
            strMsg = "Sollen alle ausgewählten Datensätze wirklich gelöscht werden?"
        ElseIf DGVMZeiten.SelectedRows.Count = 1 Then
            strMsg = "Soll der ausgewählten Datensätze wirklich gelöscht werden?"
        Else
            Return
        End If

        ' Writes one log entry for each grid row whose Auswahl cell is ticked, recording the
        ' order, fitter, date, times and remark.
        Try
            For Each DGVRow As DataGridViewRow In DGVMZeiten.Rows
                If DGVRow.Cells("Auswahl").Value = True Then
                    Dim strVorgNr As String = UtilString.Convert(DGVRow.Cells("VorgangsNr").Value)
                    Dim intMonteurNr As Integer = UtilInt.Convert(DGVRow.Cells("MonteurNr").Value)
                    Dim dtDatum As Date = UtilDate.Convert(DGVRow.Cells("Datum").Value)
                    Dim dtZeitVon As Date = UtilDate.Convert(DGVRow.Cells("ZeitVon").Value)
                    Dim dtZeitBis As Date = UtilDate.Convert(DGVRow.Cells("ZeitBis").Value)
                    Dim strBemerk As String = UtilString.Convert(DGVRow.Cells("Bemerkung").Value)

                    Dim strLogInfo As String = "Zeit gelöscht in MobZeContainer: Vorg.:{0}, Mont.: {1}, Dat.: {2}, Von: {3}, Bis: {4}, Bem.: {5}"
                    ' For example, order "4711", fitter 3 on 05.02.2024 from 07:30 to 16:00
                    ' produces "Vorg.:4711, Mont.: 3, Dat.: 05.02.2024, Von: 07:30, Bis: 16:00,
                    ' Bem.: …".
                    strLogInfo = String.Format(strLogInfo, strVorgNr, intMonteurNr, dtDatum.ToString("dd.MM.yyyy"), dtZeitVon.ToString("HH:mm"), dtZeitBis.ToString("HH:mm"), strBemerk)
                    ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, strLogInfo, ProgLog.Wichtigkeit.unkritisch)
                End If
            Next
        Catch ex As Exception
            ProgLog.Anlegen(ProgLog.EvrovanModul.ZeitErf, "Fehler beim Löschen-ProgLog für MobZeContainer", ProgLog.Wichtigkeit.kritisch)
        End Try

        ' A Yes answer removes every row of the table with Auswahl = 1, including rows the current
        ' filter hides. The grid is reloaded whatever the answer.
        Select Case EvrovanMsgBox.Show(strMsg, EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "MobileZeiten", "DatenLöschen", "Datensatz löschen")
            Case EvrovanMsgBoxResult.EvrovanYes
                ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_TOMTOMBuchungen WHERE Auswahl = 1")
        End Select
        getZeiten()
    End Sub

    ''' <summary>
    ''' The menu is rebuilt on every right-click, so ticks and captions always reflect the current
    ''' flags.
    ''' </summary>
    Private Sub DGVMZeiten_MouseClick(sender As Object, e As MouseEventArgs) Handles DGVMZeiten.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Popup = New PopUp(DGVMZeiten)
            ' Entries that act on rows are only offered when the grid has rows; the filter submenu
            ' is added in every case.
            If DGVMZeiten.Rows.Count > 0 Then
                ' With several rows selected, marking acts on the selection; otherwise it acts on
                ' all rows.
                If DGVMZeiten.SelectedRows.Count > 1 Then
                    Popup.AddItem("Auswahl markieren", "Haeckchen", Sub() AuswahlMarkieren())
                    Popup.AddItem("Auswahl abwählen", "HaeckchenOff", Sub() AuswahlMarkierungAufheben())
                Else
                    Popup.AddItem("alle Markieren", "Haeckchen", Sub() AlleMarkieren())
                    Popup.AddItem("alle Abwählen", "HaeckchenOff", Sub() AlleNichtMarkieren())
                End If
                Popup.AddItemSeperator()
                Popup.AddItem("Nach Datum && Zeit sortieren", "SortAbsteigend", Sub() NachDatumUZeitSortieren())
                ' A negative employee filter number means no restriction is active, so the menu
                ' offers to add one instead of removing it.
                If intMitarbeiterFilterNr < 0 Then
                    Popup.AddItem("Mitarbeiter eingrenzen", "Mitarbeiter-Eingrenzen", Sub() MitarbeiterEingrenzen())
                Else
                    Popup.AddItem("Mitarbeiter-Eingrenzung löschen", "Mitarbeiter-Eingrenzen", Sub() MitarbeiterEingrenzungLoeschen())
                End If
            End If
            Dim FilterPU As New PopUpMenuItem("Filter", "Filter")
            ' The first filter entry reads "Filter gelöscht" once the filters have been cleared
            ' and "Filter löschen" otherwise.
            FilterPU.AddItem(IIf(blnFilterGelöscht, "Filter gelöscht", "Filter löschen"), "FilterLoeschen", Sub() FilterLoeschen())
            FilterPU.AddItemSeperator()
            FilterPU.AddItem("Heute", IIf(blnHeute = True, "Haeckchen", "HaeckchenOff"), Sub() FilterHeute())
            FilterPU.AddItem("Gestern", IIf(blnGestern = True, "Haeckchen", "HaeckchenOff"), Sub() FilterGestern())
            FilterPU.AddItem("aktuelle KW", IIf(blnAktKW = True, "Haeckchen", "HaeckchenOff"), Sub() FilterAktKW())
            FilterPU.AddItem("letzte KW", IIf(blnLeKW = True, "Haeckchen", "HaeckchenOff"), Sub() FilterLetzteKW())
            FilterPU.AddItem("vorletzte KW", IIf(blnVLKW = True, "Haeckchen", "HaeckchenOff"), Sub() FilterVLetzteKW())
            FilterPU.AddItem("aktueller Monat", IIf(blnAktMo = True, "Haeckchen", "HaeckchenOff"), Sub() FilterAktMonat())
            FilterPU.AddItem("letzter Monat", IIf(blnLeMo = True, "Haeckchen", "HaeckchenOff"), Sub() FilterLetzterMonat())
            FilterPU.AddItem("vorletzter Monat", IIf(blnVLMo = True, "Haeckchen", "HaeckchenOff"), Sub() FilterVLetzterMonat())
            FilterPU.AddItem("aktuelles Jahr", IIf(blnAktJa = True, "Haeckchen", "HaeckchenOff"), Sub() FilterAktJahr())
            FilterPU.AddItem("letztes Jahr", IIf(blnLeJa = True, "Haeckchen", "HaeckchenOff"), Sub() FilterLetztesJahr())
            FilterPU.AddItem("Von - Bis", IIf(blnVonBis = True, "Haeckchen", "HaeckchenOff"), Sub() FilterVonBis())
            FilterPU.AddItem("1. Quartal", IIf(blnQ1 = True, "Haeckchen", "HaeckchenOff"), Sub()
                                                                                         End Sub)
            FilterPU.AddItem("2. Quartal", IIf(blnQ2 = True, "Haeckchen", "HaeckchenOff"), Sub()
                                                                                         End Sub)
            FilterPU.AddItem("3. Quartal", IIf(blnQ3 = True, "Haeckchen", "HaeckchenOff"), Sub()
                                                                                         End Sub)
            FilterPU.AddItem("4. Quartal", IIf(blnQ4 = True, "Haeckchen", "HaeckchenOff"), Sub()
                                                                                         End Sub)
            Popup.AddItemMenue(FilterPU)
            If DGVMZeiten.Rows.Count > 0 Then
                ' IsRegie stays Nothing when the Art cell is empty, and then no separator and no
                ' order entry are added below.
                Dim IsRegie? As Boolean
                IsRegie = Nothing
                If UtilString.NZ(DGVMZeiten.SelectedRows(0).Cells("Art").Value) = "R" Then
                    IsRegie = True
                End If
                If Not UtilString.NZ(DGVMZeiten.SelectedRows(0).Cells("Art").Value).Equals("") Then
                    IsRegie = False
                End If

                Popup.AddItemSeperator()

                Popup.AddItem("Arbeitszeitenmodell anzeigen", "Uhr", Sub() AZModellAnz())
                Popup.AddItem("Tagesdetails anzeigen", "TagesdetailsAnz", Sub() TagesdetailsAnz())
                ' The overtime entry gets the extra argument False when the overtime setting is
                ' not "0" or when an exchange password is set; otherwise it is added without that
                ' argument.
                If Vorgabe.GetVorgabewert("chkTomTomÜberstundenBuchen", "0") <> "0" OrElse Not MobileZeiterfassungApp.Allgemein.ZFAppAustauschProvider.GetPWD().Equals("") Then
                    Popup.AddItem("Überstunden eintragen", "UeStdEintragen", Sub() UestdEintragen(), False)
                Else
                    Popup.AddItem("Überstunden eintragen", "UeStdEintragen", Sub() UestdEintragen())
                End If

                Popup.AddItem("Zeiten prüfen", "ZeitenPruefen", Sub() ZeitenPruefen())

                If IsRegie.HasValue Then
                    Popup.AddItemSeperator()
                End If
                If IsRegie.GetValueOrDefault Then
                    Popup.AddItem("Regieauftrag ansehen", "Regie", Sub() RegieauftrAnsehen(), IsRegie.Value)
                End If
                ' When IsRegie is False, the project order entry is added and receives True as its
                ' last argument.
                If (Not IsRegie).GetValueOrDefault Then
                    Popup.AddItem("Projektauftrag ansehen", "Projekt", Sub() ProjektauftrAnsehen(), (Not IsRegie).Value)
                End If
            End If

            Popup.Show()
        End If
    End Sub

    ''' <summary>
    ''' Clears all sixteen filter flags, including blnFilterGelöscht, so that each filter method
    ''' leaves exactly one flag set.
    ''' </summary>
    Private Sub setAllFilterFalse()
        blnFilterGelöscht = False
        blnHeute = False
        blnGestern = False
        blnAktKW = False
        blnLeKW = False
        blnVLKW = False
        blnAktMo = False
        blnLeMo = False
        blnVLMo = False
        blnAktJa = False
        blnLeJa = False
        blnQ1 = False
        blnQ2 = False
        blnQ3 = False
        blnQ4 = False
        blnVonBis = False
    End Sub

    ''' <summary>
    ''' The check keeps "Datum" from being added twice to the painted headers, and blnDatumFilter
    ''' follows whether the marker is present.
    ''' </summary>
    Private Sub SetDatumFilterPic()
        If Not PaintedHeaders.Contains("Datum") Then
            PaintedHeaders.Add("Datum")
            blnDatumFilter = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the date-column marker only if it is present, keeping blnDatumFilter in line with
    ''' PaintedHeaders.
    ''' </summary>
    Private Sub DelDatumFilterPic()
        If PaintedHeaders.Contains("Datum") Then
            PaintedHeaders.Remove("Datum")
            blnDatumFilter = False
        End If
    End Sub

    ''' <summary>
    ''' After clearing, blnFilterGelöscht is set again so that the menu shows "Filter gelöscht"; the
    ''' start and end dates are left unchanged.
    ''' </summary>
    Private Sub FilterLoeschen()
        setAllFilterFalse()
        blnFilterGelöscht = True
        SetGBTitel("-kein Filter-")
        DelDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' The status label always shows the prefix "Filter: " followed by the given text.
    ''' </summary>
    Private Sub SetGBTitel(ByVal strFilterText As String)
        tslFilterAnz.Text = "Filter: " & strFilterText
    End Sub

    ''' <summary>
    ''' The start and end both take the current date and time, so today's range is one point in time
    ''' that getZeiten receives.
    ''' </summary>
    Private Sub FilterHeute()
        setAllFilterFalse()
        blnHeute = True
        FilterDateBeginn = DateTime.Now
        FilterDateEnde = DateTime.Now
        SetGBTitel("Heute")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' Yesterday is formed as the current moment minus one day, for both the start and the end.
    ''' </summary>
    Private Sub FilterGestern()
        setAllFilterFalse()
        blnGestern = True
        FilterDateBeginn = DateTime.Now.AddDays(-1)
        FilterDateEnde = DateTime.Now.AddDays(-1)
        SetGBTitel("Gestern")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' EvrovanCalendar supplies the first and last date of the week that contains today.
    ''' </summary>
    Private Sub FilterAktKW()
        setAllFilterFalse()
        blnAktKW = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateofWeekByDate(DateTime.Now)
        FilterDateEnde = EvrovanCalendar.getLastDateofWeekByDate(DateTime.Now)
        SetGBTitel("aktuelle KW")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' Going back seven days always lands in the previous week, whatever the weekday. For example,
    ''' Wednesday 14th becomes Wednesday 7th, and that week's bounds are used.
    ''' </summary>
    Private Sub FilterLetzteKW()
        setAllFilterFalse()
        blnLeKW = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateofWeekByDate(DateTime.Now.AddDays(-7))
        FilterDateEnde = EvrovanCalendar.getLastDateofWeekByDate(DateTime.Now.AddDays(-7))
        SetGBTitel("letzte KW")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' Going back fourteen days lands in the week before last, and its bounds come from the same
    ''' calendar helpers.
    ''' </summary>
    Private Sub FilterVLetzteKW()
        setAllFilterFalse()
        blnVLKW = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateofWeekByDate(DateTime.Now.AddDays(-14))
        FilterDateEnde = EvrovanCalendar.getLastDateofWeekByDate(DateTime.Now.AddDays(-14))
        SetGBTitel("vorletzte KW")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' The range runs from the first to the last date of the current month.
    ''' </summary>
    Private Sub FilterAktMonat()
        setAllFilterFalse()
        blnAktMo = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfMonthByDate(DateTime.Now)
        FilterDateEnde = EvrovanCalendar.getLastDateOfMonthByDate(DateTime.Now)
        SetGBTitel("aktueller Monat")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' AddMonths clamps the day, so 31 March becomes 28 or 29 February, which is still in the
    ''' previous month. The month bounds are then taken from that date.
    ''' </summary>
    Private Sub FilterLetzterMonat()
        setAllFilterFalse()
        blnLeMo = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfMonthByDate(DateTime.Now.AddMonths(-1))
        FilterDateEnde = EvrovanCalendar.getLastDateOfMonthByDate(DateTime.Now.AddMonths(-1))
        SetGBTitel("letzter Monat")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' Two months back from 31 May gives 31 March, whose month bounds are then used.
    ''' </summary>
    Private Sub FilterVLetzterMonat()
        setAllFilterFalse()
        blnVLMo = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfMonthByDate(DateTime.Now.AddMonths(-2))
        FilterDateEnde = EvrovanCalendar.getLastDateOfMonthByDate(DateTime.Now.AddMonths(-2))
        SetGBTitel("vorletzter Monat")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' The range covers the current calendar year from its first to its last date.
    ''' </summary>
    Private Sub FilterAktJahr()
        setAllFilterFalse()
        blnAktJa = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfYearByDate(DateTime.Now)
        FilterDateEnde = EvrovanCalendar.getLastDateOfYearByDate(DateTime.Now)
        SetGBTitel("aktuelles Jahr")
        SetDatumFilterPic()
        getZeiten()
    End Sub

    ''' <summary>
    ''' AddYears(-1) from 29 February gives 28 February, which is still in the previous year, so the
    ''' year bounds stay correct.
    ''' </summary>
    Private Sub FilterLetztesJahr()
        setAllFilterFalse()
        blnLeJa = True
        FilterDateBeginn = EvrovanCalendar.getFirstDateOfYearByDate(DateTime.Now.AddYears(-1))
        FilterDateEnde = EvrovanCalendar.getLastDateOfYearByDate(DateTime.Now.AddYears(-1))
        SetGBTitel("letztes Jahr")
        SetDatumFilterPic()
        getZeiten()
    End Sub
End Class
