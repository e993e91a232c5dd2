' Handles the entry side of a block-time booking form: resetting the inputs, deciding when the
' booking button is enabled, and filling start, end, pause and hours from the selected employee's
' or crew's working-time model whenever the start date changes. neuAnlegen sets blnNeueEingabe to
' True and clears blnAZSchonGeholt, and SetArbeitszeitenFromAZModell only fills times while both
' allow it. frmParent.KonfStundenberechung selects between two modes. In Arbeitsstunden mode, only
' hours are shown, reduced by what is already booked that day. In the other mode, hours come from
' the Von/Bis/Pause fields. Right-click popups on the project and employee combos open searches
' that write back into those combos.
Imports Quatero.Basis.Datentypen

Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Zeiterfassung.Velbefen

Partial Public Class ZeitErfBlockzeitEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Resets the form for a new entry. When AfterBuchen is True, the project, employee and date
    ''' fields are kept. In that case NaechsterTag moves the dates forward.
    ''' </summary>
    Private Sub neuAnlegen(Optional ByVal AfterBuchen As Boolean = False, Optional ByRef NaechsterTag As Boolean = False)
        Try
            ChangeVisibleÜKatTag("ükat")
            txtVon.ReadOnly = False
            txtBis.ReadOnly = False
            txtPause.ReadOnly = False
            intSatzID = -1

            cmbAusloese.EvrovanJITSelectedValue = Nothing
            cmbAusloese.EvrovanJITSelectedText = ""

            If AfterBuchen = False Then
                cmbProj.EvrovanJITSelectedValue = Nothing
                cmbProj.EvrovanJITSelectedText = ""
            End If

            If AfterBuchen Then
                If NaechsterTag Then
                    ' DatumVon becomes the old DatumBis plus one day, and DatumBis is then
                    ' computed from that new DatumVon. For example, Von 03.05 and Bis 04.05 become
                    ' Von 05.05 and Bis 06.05.
                    txtDatumVon.Text = UtilDate.NZ(txtDatumBis.Text).AddDays(1)
                    txtDatumBis.Text = UtilDate.NZ(txtDatumVon.Text).AddDays(1)
                End If
            Else
                cmbMitarbeiter.EvrovanJITSelectedValue = Nothing
                cmbMitarbeiter.EvrovanJITSelectedText = ""
                txtMKName.Text = ""
                txtDatumVon.Text = DateTime.Now
                txtDatumBis.Text = DateTime.Now.AddDays(1)
            End If

            txtVon.Text = ""
            txtBis.Text = ""
            txtPause.Text = ""
            txtStunden.Text = ""
            txtLohn.Text = ""

            cmbTyp.Enabled = True

            cmbLA.EvrovanJITSelectedValue = Nothing
            cmbLA.EvrovanJITSelectedText = ""
            txtLABezeichnung.Text = ""

            cmbKST.EvrovanJITSelectedValue = Nothing
            cmbKST.EvrovanJITSelectedText = ""
            txtKSTBezeichnung.Text = ""

            txtMulti.Text = ""

            ' Settyp and SetÜKat run before cmbTyp is reset to index 0. That reset raises
            ' cmbTyp_SelectedIndexChanged.
            Settyp()

            SetÜKat()
            txtBemerkung.Text = ""

            cmbTyp.SelectedIndex = 0
            ' SetArbeitszeitenFromAZModell exits early unless blnNeueEingabe is True, so this
            ' reset re-enables filling the times from the model.
            blnNeueEingabe = True
            blnAZSchonGeholt = False
            frmParent.gridBuchenSelectNothing()

            ' FormatText runs after the button state is recomputed. In Arbeitsstunden mode it
            ' blanks Von/Bis again.
            BuchenSperrenFreigeben()
            FormatText()
            intAusstattungAdrNummer = 0
            intAusstattungNummer = 0
            strAusstattungBeschreibung = ""
            frmParent.AusstattungBuchen = False

            AusstattungFelderAnpassen(False)

            cmbProj.Focus()

            txtTag.Text = 0

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Set outside the Try, so it is reset even when an exception ended the reset early.
        blnUrlaubKrankAbfrage = True
    End Sub

    Private Sub BuchenSperrenFreigeben()
        ' Booking needs an employee (employee mode) or a crew (crew mode), plus valid dates in
        ' both date fields. The project is not checked here, even though the project handlers call
        ' this method.
        If (BuchungMitarbeiter And cmbMitarbeiter.EvrovanJITSelectedText = "") Or (BuchungMitarbeiter = False And cmbKolonne.EvrovanJITSelectedText = "") Or IsDate(txtDatumVon.Text) = False Or IsDate(txtDatumBis.Text) = False Then
            cmdBuchen.Enabled = False
        Else
            cmdBuchen.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills pause, times and hours from the working-time model for the start date. Every exit,
    ''' including the early Return and each Exit Sub, passes through the Finally block, which always
    ''' recomputes DatumBis.
    ''' </summary>
    Private Sub SetArbeitszeitenFromAZModell()
        Try
            If blnAZSchonGeholt Then Return
            Cursor.Current = Cursors.WaitCursor
            Dim intAZModell As Integer = -1
            Dim intMitarbeiterNummer As Integer

            ' Normalises the start date text before parsing it. If the text cannot be read as a
            ' date, the current date is used.
            txtDatumVon.Text = UtilString.FormatAsDate(txtDatumVon.Text, DateTime.Now, True)

            Dim dtmDatum As DateTime = UtilDate.NZ(txtDatumVon.Text)

            ' Same date as the last warning, so no warning is repeated. Only the first matching
            ' ElseIf shows a message. The public-holiday warning has no setting check, unlike the
            ' Saturday, Sunday and free-day warnings, which need their setting to equal -1.
            If dtmDatum = dtDatumWarnung Then

            ElseIf Vorgabe.GetVorgabewert("chkWarnungSamstag") = -1 AndAlso EvrovanCalendar.isSamstag(dtmDatum) Then
                dtDatumWarnung = dtmDatum
                EvrovanMsgBox.Show("Der " + dtmDatum.Date.ToShortDateString + " ist ein Samstag", CType(0 & 10000, EvrovanMsgBoxStyle), Nothing, Nothing, "Hinweis")
            ElseIf Vorgabe.GetVorgabewert("chkWarnungSonntag") = -1 AndAlso EvrovanCalendar.isSonntag(dtmDatum) Then
                dtDatumWarnung = dtmDatum
                EvrovanMsgBox.Show("Der " + dtmDatum.Date.ToShortDateString + " ist ein Sonntag", CType(0 & 10000, EvrovanMsgBoxStyle), Nothing, Nothing, "Hinweis")
            ElseIf EvrovanCalendar.IsFeiertag(dtmDatum) Then
                dtDatumWarnung = dtmDatum
                EvrovanMsgBox.Show("Der " + dtmDatum.Date.ToShortDateString + " ist ein Feiertag", CType(0 & 10000, EvrovanMsgBoxStyle), Nothing, Nothing, "Hinweis")
            ElseIf Vorgabe.GetVorgabewert("chkWarnungFreierTag") = -1 AndAlso EvrovanCalendar.IsFreierTag(dtmDatum) Then
                dtDatumWarnung = dtmDatum
                EvrovanMsgBox.Show("Der " + dtmDatum.Date.ToShortDateString + " ist ein freier Tag", CType(0 & 10000, EvrovanMsgBoxStyle), Nothing, Nothing, "Hinweis")
            End If

            If BuchungMitarbeiter Then
                If ((cmbMitarbeiter.EvrovanJITSelectedText Is Nothing) OrElse cmbMitarbeiter.EvrovanJITSelectedText.Equals("")) Or blnNeueEingabe = False Or txtDatumVon.Text.Equals("") Then Exit Sub
                ' In employee mode the selected text is used directly as the employee number.
                intMitarbeiterNummer = cmbMitarbeiter.EvrovanJITSelectedText
            Else
                If ((cmbKolonne.EvrovanJITSelectedText Is Nothing) OrElse cmbKolonne.EvrovanJITSelectedText.Equals("")) Or blnNeueEingabe = False Or txtDatumVon.Text.Equals("") Then Exit Sub
                ' In crew mode the first member returned for the crew stands in for the whole crew
                ' when looking up the model.
                intMitarbeiterNummer = ZeitErfConnect.SqlConnector.GetOneValue("SELECT TOP 1 FID_AdressNr FROM Kolonnen_Zusammenstellung WHERE FID_KolonneID = " & UtilInt.NZ(cmbKolonne.EvrovanJITSelectedValue))
            End If

            intAZModell = Zeiterfassung.getArbeitszeitmodell(intMitarbeiterNummer, CDate(txtDatumVon.Text))
            ' A model result of -99 disables booking and stops before any field is filled. Any
            ' other value re-enables the button.
            If intAZModell = -99 Then
                cmdBuchen.Enabled = False
                Exit Sub
            Else
                cmdBuchen.Enabled = True
            End If


            Dim strVon As String = ""
            Dim strBis As String = ""
            Dim strPause As String = ""
            Dim dblStunden As String = ""
            Dim strZusatz As String = ""
            Dim strMulti As String = ""

            Dim intUeKat As Integer = 0
            ' The strings are passed ByRef and filled by getZFWerte. intUeKat is filled the same
            ' way and is used later for the overtime category.
            Zeiterfassung.getZFWerte(strVon, strBis, strPause, dblStunden, strZusatz, strMulti, intMitarbeiterNummer, dtmDatum, intAZModell, intUeKat, frmParent.KonfStundenberechung)

            Dim blnFeiertagBezahlt As Boolean = UtilBool.NZ(ZeitErfConnect.SqlConnector.GetOneValue("Select FeiertageBezahlen FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & intMitarbeiterNummer))

            ' Holiday adjustments only apply when a model was found, meaning the result is not -1.
            ' They set Bis equal to Von, or Von plus the holiday hours, with zero pause.
            If Not intAZModell = -1 Then

                Dim intFeiertagBuchen As Integer = CInt(Vorgabe.GetVorgabewert("chkZeitErfFesteFeiertagBezahlen"))

                Dim Feiertag As New Feiertag(dtmDatum)

                'Feste Feiertag
                If Feiertag.isGesetzlichFeiertag(dtmDatum.Date) AndAlso intFeiertagBuchen = 0 Then
                    strBis = strVon
                    strPause = 0.ToString
                ElseIf Feiertag.IsNichtGesetzlicherFeiertag(dtmDatum.Date) Then
                    Dim NewFeiertag As FeiertagItem = Feiertag.GetFeiertag(dtmDatum)
                    If Not NewFeiertag Is Nothing Then
                        'wenn dieser Tag nicht arbeitsfrei aber als Wochentag hinterlegt ist
                        If NewFeiertag.Stunden > 0 AndAlso Not NewFeiertag.IsArbeitsfrei Then
                            ' For example, Von 07:00 with a holiday of 4 hours gives Bis 11:00 and
                            ' pause 0.
                            strBis = UtilDate.Convert(strVon).AddMinutes(NewFeiertag.Stunden * 60)
                            strPause = 0.ToString
                            ' Wenn aber dieser Tag arbeitsfrei ist
                        ElseIf NewFeiertag.IsArbeitsfrei And blnFeiertagBezahlt = False Then
                            strBis = strVon
                            strPause = 0.ToString
                        End If
                    End If
                End If
            End If

            ' txtPause is set before either time computation, because both SetArbeitszeit and
            ' SetArbeitszeitNachArbeitszeit subtract the value from txtPause.
            txtPause.Text = strPause
            txtMulti.Text = strMulti

            Cursor.Current = Cursors.WaitCursor
            If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
                txtVon.Text = strVon
                txtBis.Text = strBis
                SetArbeitszeit()
            Else
                ' Maps the overtime category to the combo index: 2 becomes 3 and then index 2, 3
                ' gives index 2, and 4 gives index 3. A value of 1 or below leaves the combo
                ' unchanged.
                If intUeKat > 1 Then
                    If intUeKat = 2 Then intUeKat = 3
                    cmbÜstKat.SelectedIndex = intUeKat - 1
                End If
                SetArbeitszeitNachArbeitszeit(UtilDate.NZ(strVon), UtilDate.NZ(strBis), dtmDatum, intMitarbeiterNummer, UtilDouble.Convert(strPause))
            End If
            ' Stores the resulting times as read back from the text fields. In Arbeitsstunden
            ' mode, FormatText blanks those fields afterwards.
            dtStdVon = UtilDate.NZ(txtVon.Text)
            dtstdBis = UtilDate.NZ(txtBis.Text)
        Catch ex As Exception

        Finally
            ' The gap in days comes from the txtDiffBeiBlockbuchung setting and defaults to 1. An
            ' empty or invalid start date falls back to now, so DatumBis always receives a value.
            Dim intDiffBeiBlockbuchung As Integer = UtilInt.NZ(Vorgabe.GetVorgabewert("txtDiffBeiBlockbuchung", "1"), 1)
            txtDatumBis.Text = UtilDate.NZ(txtDatumVon.Text, DateTime.Now).AddDays(intDiffBeiBlockbuchung)
            FormatText()
            Cursor.Current = Nothing

        End Try

    End Sub

    Private Sub Datum_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatumVon.Leave
        SetArbeitszeitenFromAZModell()
    End Sub

    ''' <summary>
    ''' Clearing blnAZSchonGeholt lets SetArbeitszeitenFromAZModell run again. Times are only
    ''' fetched once at least 10 characters form a valid date, so partial typing is ignored.
    ''' </summary>
    Private Sub txtDatumVon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatumVon.TextDurchEingabeGeaendert
        blnAZSchonGeholt = False
        If txtDatumVon.Text.Length < 10 OrElse IsDate(txtDatumVon.Text) = False Then Return
        SetArbeitszeitenFromAZModell()
        txtDatumVon.Focus()
    End Sub

    ''' <summary>
    ''' Arbeitsstunden mode: computes the remaining hours for the day from the model's span, minus
    ''' the pause, minus quantities already booked for this employee and date. An end time of 00:00
    ''' counts as the end of the day.
    ''' </summary>
    Private Sub SetArbeitszeitNachArbeitszeit(Von As DateTime, Bis As DateTime, dtdate As DateTime, intMitarbeiter As Integer, dblPause As Double)
        Dim dtVon As DateTime = UtilDate.NZ("00:00")
        Dim dtBis As DateTime = UtilDate.NZ("23:59")
        Dim dblStunden As Double

        If Bis.TimeOfDay = dtVon.TimeOfDay Then
            ' For example, Von 16:00 and Bis 00:00 gives 23:59 − 16:00 = 479 minutes, plus 1, so
            ' 480 minutes or 8.00 hours.
            dblStunden = Math.Round((dtBis.Subtract(Von).TotalMinutes + 1) / 60, 2)
        Else
            dblStunden = Math.Round(Bis.Subtract(Von).TotalMinutes / 60, 2)
        End If


        Dim dblMenge As Double = ZeitErfConnect.SqlConnector.DSum("Menge", "ZF_Personal_Zeiten", "Buchungsdatum = CONVERT(datetime,'" & dtdate.Date & "')" & " AND " & "AdrNummer = " & intMitarbeiter)
        Dim dblPausenGebucht As Double = ZeitErfConnect.SqlConnector.DSum("Pause", "ZF_Personal_Zeiten", "Buchungsdatum = CONVERT(datetime,'" & dtdate.Date & "')" & " AND " & "AdrNummer = " & intMitarbeiter)
        ' The pause left to book is the model pause minus pauses already booked that day, floored
        ' at 0. For example, 1.0 − 0.5 gives 0.5.
        Dim dblAusserhalbPause As Double = IIf(UtilDouble.Convert(dblPause) - dblPausenGebucht <= 0, 0, UtilDouble.Convert(dblPause) - dblPausenGebucht)
        ' Subtracts the full model pause that is still in txtPause, and only then overwrites the
        ' field with the remaining pause. Swapping these two lines would subtract the remainder
        ' instead.
        dblStunden = Math.Round(dblStunden - UtilDouble.NZ(txtPause.Text), 2)
        txtPause.Text = dblAusserhalbPause
        ' For example, 9.00 span − 1.00 pause − 3.00 already booked leaves 5.00. A result below 0
        ' is shown as 0.
        dblStunden -= dblMenge

        txtStunden.Text = IIf(dblStunden < 0, 0, dblStunden)
        txtStunden.FormatText()
    End Sub

    Private Sub FormatText()
        ' In Arbeitsstunden mode the time fields stay empty, so SetArbeitszeit, which exits on
        ' empty fields, cannot overwrite the hours.
        If frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then
            txtVon.Text = ""
            txtBis.Text = ""
        End If
        txtVon.FormatText()
        txtBis.FormatText()
        txtPause.FormatText()
        If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
        txtStunden.FormatText()
    End Sub

    ''' <summary>
    ''' Hours = (Bis − Von) − pause, rounded to 2 places. For example, 07:00 to 16:30 with a 0.5
    ''' pause gives 9.50 − 0.5 = 9.00. Nothing happens until both times are entered.
    ''' </summary>
    Private Sub SetArbeitszeit()
        If txtVon.Text.Equals("") Or txtBis.Text.Equals("") Then Exit Sub

        Dim dtZeitVon As DateTime = UtilDate.NZ(txtVon.Text)
        Dim dtZeitBis As DateTime = UtilDate.NZ(txtBis.Text)
        Dim dtVon As DateTime = UtilDate.NZ("00:00")
        Dim dtBis As DateTime = UtilDate.NZ("23:59")
        Dim dblStunden As Double

        ' Bis 00:00 is treated as midnight at the end of the day. Without this, the span would be
        ' negative.
        If dtZeitBis.TimeOfDay = dtVon.TimeOfDay Then
            dblStunden = Math.Round((dtBis.Subtract(dtZeitVon).TotalMinutes + 1) / 60, 2)
        Else
            dblStunden = Math.Round(dtZeitBis.Subtract(dtZeitVon).TotalMinutes / 60, 2)
        End If
        txtStunden.Text = Math.Round(dblStunden - UtilDouble.NZ(txtPause.Text), 2)
        txtStunden.FormatText()
    End Sub

    ''' <summary>
    ''' The three handlers keep the hours current while typing, but only outside Arbeitsstunden
    ''' mode.
    ''' </summary>
    Private Sub txtVon_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVon.TextWurdeGeaendert
        If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
    End Sub

    Private Sub txtBis_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBis.TextWurdeGeaendert
        If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
    End Sub

    Private Sub txtPause_TextWurdeGeandert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPause.TextWurdeGeaendert
        If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
    End Sub

    Private Sub ZeitausgleichControls(Zeitausgl As Boolean)
        If Zeitausgl Then
            ' Adds the prefix again on every call with True, without checking whether it is
            ' already present.
            txtBemerkung.Text = "Zeitausgleich " & txtBemerkung.Text
        Else
            If txtBemerkung.Text.Contains("Zeitausgleich ") Then
                ' Removes the first occurrence only. The 14 is the length of "Zeitausgleich "
                ' including the trailing space.
                txtBemerkung.Text = txtBemerkung.Text.Remove(txtBemerkung.Text.IndexOf("Zeitausgleich "), 14)
            End If
        End If
    End Sub

    Private Sub cmbTyp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTyp.SelectedIndexChanged

        ' Only index 1 adds the Zeitausgleich prefix, and only index 3 passes True to
        ' AusloeseControls. Every other index removes the prefix.
        Select Case cmbTyp.SelectedIndex

            Case 1 'Zeitausgleich
                AusloeseControls(False)
                ZeitausgleichControls(True)

            Case 2
                AusloeseControls(False)
                ZeitausgleichControls(False)

            Case 3
                AusloeseControls(True)
                ZeitausgleichControls(False)

            Case Else
                AusloeseControls(False)
                ZeitausgleichControls(False)

        End Select
    End Sub

    ''' <summary>
    ''' Preselects cost centre and wage type from their settings. An empty setting leaves the
    ''' current selection unchanged.
    ''' </summary>
    Private Sub SetKSTundLAAusloese()
        Dim strKST As String = UtilString.NZ(Vorgabe.GetVorgabewert("cboAulöseKST", ""))
        Dim strLA As String = UtilString.NZ(Vorgabe.GetVorgabewert("cboAuslöseLohnart", ""))

        If Not strKST.Equals("") Then cmbKST.EvrovanJITSelectedText = strKST
        If Not strLA.Equals("") Then cmbLA.EvrovanJITSelectedText = strLA
    End Sub

    ''' <summary>
    ''' Shows or hides the wage field. It also moves the wage-type, cost-centre and multiplier rows
    ''' up to the rows of Von/Bis/Pause when hidden, or onto the rows of Bis/Pause/Stunden when
    ''' shown, so the layout has no gap.
    ''' </summary>
    Public Sub LohnkostenAktiviert(blnAktiviert)
        txtLohn.Visible = blnAktiviert
        lblLohnAusloese.Visible = blnAktiviert
        Dim intÜberschrift As Integer = EvrovanLabel5.Location.Y
        Dim intÜbiniZeit As Integer = txtBis.Location.Y
        Dim intÜberschriftBis As Integer = EvrovanLabel6.Location.Y
        Dim intÜbiniZeitBis As Integer = txtPause.Location.Y
        Dim intÜberschriftPause As Integer = EvrovanLabel7.Location.Y
        Dim intÜbiniZeitPause As Integer = txtStunden.Location.Y

        If Not blnAktiviert Then
            intÜberschrift = EvrovanLabel4.Location.Y
            intÜbiniZeit = txtVon.Location.Y
            intÜberschriftBis = EvrovanLabel5.Location.Y
            intÜbiniZeitBis = txtBis.Location.Y
            intÜberschriftPause = EvrovanLabel6.Location.Y
            intÜbiniZeitPause = txtPause.Location.Y
        End If

        EvrovanLabel10.Location = New Point(EvrovanLabel10.Location.X, intÜberschrift)
        cmbLA.Location = New Point(cmbLA.Location.X, intÜbiniZeit)

        EvrovanLabel9.Location = New Point(EvrovanLabel9.Location.X, intÜberschriftBis)
        cmbKST.Location = New Point(cmbKST.Location.X, intÜbiniZeitBis)

        EvrovanLabel8.Location = New Point(EvrovanLabel8.Location.X, intÜberschriftPause)
        txtMulti.Location = New Point(txtMulti.Location.X, intÜbiniZeitPause)
    End Sub

    Private Sub cmbProj_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbProj.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim ColChoice As New Quatero.Basis.Forms.PopUp(Me)
            ColChoice.AddItem("Ausstattung suchen ...", AddressOf AusstattungBuchen)
            ColChoice.AddItem("Aufträge suchen", "Suchen", AddressOf ProjektSuchen)
            ColChoice.Show()

        End If
    End Sub
    ''' <summary>
    ''' Books against a piece of equipment instead of a project. Only a result with AnlageID above 0
    ''' is applied; a cancelled search or missing ID changes nothing.
    ''' </summary>
    Private Sub AusstattungBuchen()
        Dim objAusstattung As Quatero.Kundendienst.Allgemein.KDAnlage = Quatero.Kundendienst.Allgemein.KDAnlage.Suchen()

        If IsNothing(objAusstattung) Then Exit Sub

        If UtilInt.NZ(objAusstattung.AnlageID, -1) > 0 Then
            AusstattungFelderAnpassen(True)
            frmParent.AusstattungBuchen = True
            ' The project combo receives display text only, not a selected value. The equipment is
            ' identified through intAusstattungAdrNummer and intAusstattungNummer together with
            ' frmParent.AusstattungBuchen.
            lblAusstattung.Text = "Kunde: " & objAusstattung.AnlageAdresse.Name1 & "    Anlage: " & objAusstattung.Bezeichnung
            cmbProj.Text = objAusstattung.AnlageAdresse.Nummer & " " & objAusstattung.Bezeichnung
            ' Appends the customer and equipment to an existing remark after a space, or uses them
            ' as the whole remark when it is empty.
            If Not txtBemerkung.Text.Equals("") Then
                txtBemerkung.Text = txtBemerkung.Text & " " & objAusstattung.AnlageAdresse.Nummer & " " & objAusstattung.AnlageAdresse.Name1 & ", " & objAusstattung.Bezeichnung
            Else
                txtBemerkung.Text = objAusstattung.AnlageAdresse.Nummer & " " & objAusstattung.AnlageAdresse.Name1 & ", " & objAusstattung.Bezeichnung
            End If
            intAusstattungAdrNummer = objAusstattung.AnlageAdresse.Nummer
            intAusstattungNummer = objAusstattung.AnlageID
        End If
    End Sub

    Private Sub AusstattungFelderAnpassen(blnAusstattung As Boolean)
        lblAusstattung.Visible = blnAusstattung
    End Sub

    Private Sub ProjektSuchen()
        Dim Search As New Quatero.Projektauftrag.evrovanProjektRegieSuche
        Dim pcGlobals As New Quatero.Basis.Globals

        Search.ProgID = m_ZeitErfMain.GetProgID()
        Search.VorgangArtWechselErlauben = True
        Search.AllowMultiSelect = False

        ' Each selected entry is a string array, and element 1 is written as both value and text.
        ' With AllowMultiSelect False a single entry is expected; otherwise the last entry would
        ' win.
        Dim col As Microsoft.VisualBasic.Collection
        If Search.SucheStarten("", True, True, "ProjektSuche") = True Then
            col = Search.GetGewählteVorgänge

            For Each Foo As String() In col
                cmbProj.EvrovanJITSelectedValue = Foo(1)
                cmbProj.EvrovanJITSelectedText = Foo(1)
            Next
        End If
    End Sub

    Private Sub cmbMitarbeiter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbMitarbeiter.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim ColChoice As New Quatero.Basis.Forms.PopUp(Me)
            ColChoice.AddItem("Mitarbeiter suchen", "Suchen", AddressOf MitarbeiterSuchen)
            ColChoice.Show()

        End If
    End Sub

    Private Sub MitarbeiterSuchen()
        Dim adrMitarbeiter As Adresse = Quatero.Adressen.Allgemein.Adresse.Suchen(AdrGruppe.Personal)
        If IsNothing(adrMitarbeiter) Then Exit Sub
        ' The address number is used as both value and text, matching how the employee number is
        ' read elsewhere from EvrovanJITSelectedText.
        cmbMitarbeiter.EvrovanJITSelectedValue = adrMitarbeiter.Nummer
        cmbMitarbeiter.EvrovanJITSelectedText = adrMitarbeiter.Nummer
    End Sub
    Private Sub cmbProj_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProj.SelectionChangeCommitted

        BuchenSperrenFreigeben()
    End Sub
    Private Sub cmbProj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProj.Leave
        BuchenSperrenFreigeben()
    End Sub

    Private Sub cmbMitarbeiter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMitarbeiter.SelectedIndexChanged

        Try
            ' Keeps the parent's current employee in step with the combo, and reloads the target
            ' list only when a start date is present.
            frmParent.intAktMitarbeiterID = cmbMitarbeiter.EvrovanJITSelectedText
            If Not UtilString.IsStringLeer(txtDatumVon.Text) Then
                frmParent.LoadSollist(cmbMitarbeiter.EvrovanJITSelectedText, 4, getDatum())
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub cmbMitarbeiter_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMitarbeiter.SelectionChangeCommitted

        BuchenSperrenFreigeben()
    End Sub
    Private Sub cmbMitarbeiter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMitarbeiter.Leave
        BuchenSperrenFreigeben()
    End Sub

    Private Sub cmbKolonnen_Leave(sender As Object, e As EventArgs) Handles cmbKolonne.TextWurdeGeaendert

        ' When the setting equals "-1", which is also its default, a crew whose members have
        ' different working-time models leaves the booking button state untouched.
        If Vorgabe.GetVorgabewert("chkKolonneNurBeiSelbenAZModellBuchen", "-1").Equals("-1") Then
            If IsAzGleichKolonne() = False Then
                Exit Sub
            End If
        End If
        BuchenSperrenFreigeben()
    End Sub

    ''' <summary>
    ''' Returns True when no crew is selected. The crew's models are compared for the start date
    ''' when it is valid, and otherwise for today; a mismatch shows a notice and returns False.
    ''' </summary>
    Private Function IsAzGleichKolonne() As Boolean
        If Not IsNothing(cmbKolonne.EvrovanJITSelectedValue) Then
            Dim GleichesAZ As Boolean
            If IsDate(txtDatumVon.Text) = True Then
                GleichesAZ = ZeitErfAllgemein.KolonneGleichesAZ(cmbKolonne.EvrovanJITSelectedValue, UtilDate.NZ(txtDatumVon.Text))
            Else
                GleichesAZ = ZeitErfAllgemein.KolonneGleichesAZ(cmbKolonne.EvrovanJITSelectedValue, DateTime.Now)
            End If
            If GleichesAZ = False Then
                MessageBox.Show("Die Mitarbeiter der Kolonne haben unterschiedliche Arbeitszeitmodelle.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rechecks the booking rule whenever a date field gains focus, because the Finally block of
    ''' SetArbeitszeitenFromAZModell can change DatumBis without user input.
    ''' </summary>
    Private Sub txtDatum_GotFocus(sender As Object, e As EventArgs) Handles txtDatumVon.GotFocus, txtDatumBis.GotFocus
        BuchenSperrenFreigeben()
    End Sub
End Class
