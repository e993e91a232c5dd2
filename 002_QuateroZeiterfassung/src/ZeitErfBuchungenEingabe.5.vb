' Handles the time-entry part of a booking form: when the date, employee or column (Kolonne)
' changes, it looks up the working-time model, warns about weekends and holidays, fills
' From/To/Pause and computes the hours. In the hours-only calculation mode (Arbeitsstunden) the
' time fields are cleared and the hours are computed from the model, minus time already booked
' that day. Other handlers switch the booking type, shift controls when the wage field is shown,
' offer right-click searches, and call BuchenSperrenFreigeben on focus changes. The flag
' blnAZSchonGeholt stops the model from being fetched twice, and dtDatumWarnung makes each date
' warn only once.
Imports Quatero.Basis
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Projektauftrag
Imports Quatero.CFG


Partial Public Class ZeitErfBuchungenEingabe
    Inherits EvrovanForm


#Region "Arbeitszeit"

    ''' <summary>
    ''' Fills the time fields from the working-time model for the current date and person. It is
    ''' reached through the date handlers below, and it exits at once while blnAZSchonGeholt is
    ''' True.
    ''' </summary>
    Private Sub SetArbeitszeitenFromAZModell(Optional ByVal Warnung As Boolean = True)

        Try
            ' Only a successful run sets the flag, so a date handler must reset it to force a
            ' fresh lookup.
            If blnAZSchonGeholt = True Then Exit Sub
            Cursor.Current = Cursors.WaitCursor

            Dim intAzNr As Integer = -1
            ' Normalises the typed date text, with today as the fallback, before it is parsed and
            ' passed on.
            cdeDatum.Text = UtilString.FormatAsDate(cdeDatum.Text, DateTime.Now, True, False)
            Dim intMitarbeiter As Integer

            ' For each date, at most one warning is shown. The first matching branch wins, and
            ' remembering the date in dtDatumWarnung keeps a repeated call for the same date
            ' quiet.
            Dim dtDatum As DateTime = UtilDate.NZ(cdeDatum.Text)
            ''überprüft Die Eingabe des Datums ob es sich um ein Feier-,Soder-Samstag handelt
            If Warnung And dtDatum <> dtDatumWarnung Then

                ' Setting values of -1 switch the Saturday, Sunday and free-day warnings on. The
                ' holiday warning does not depend on any setting.
                If CDbl(Vorgabe.GetVorgabewert("chkWarnungSamstag")) = -1 AndAlso EvrovanCalendar.isSamstag(dtDatum) Then
                    dtDatumWarnung = dtDatum
                    EvrovanMsgBox.Show("Der " & dtDatum.Date.ToShortDateString & " ist ein Samstag", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureInformation, "", "", "Hinweis")
                ElseIf CDbl(Vorgabe.GetVorgabewert("chkWarnungSonntag")) = -1 AndAlso EvrovanCalendar.isSonntag(dtDatum) Then
                    dtDatumWarnung = dtDatum
                    EvrovanMsgBox.Show("Der " & dtDatum.Date.ToShortDateString & " ist ein Sonntag", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureInformation, "", "", "Hinweis")
                ElseIf (EvrovanCalendar.IsFeiertag(dtDatum)) Then
                    dtDatumWarnung = dtDatum
                    EvrovanMsgBox.Show("Der " & dtDatum.Date.ToShortDateString & " ist ein Feiertag", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureInformation, "", "", "Hinweis")
                ElseIf CDbl(Vorgabe.GetVorgabewert("chkWarnungFreierTag")) = -1 AndAlso EvrovanCalendar.IsFreierTag(dtDatum) Then
                    dtDatumWarnung = dtDatum
                    EvrovanMsgBox.Show("Der " & dtDatum.Date.ToShortDateString & " ist ein freier Tag", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureInformation, "", "", "Hinweis")
                End If
            End If

            ''Übergabe von Datum und Mitarbeiter an Funktion getArbeitszeitmodell(ByVal intMitarbeiterNr As Integer, ByVal dtDatum As Date) zwecks Permutation
            If BuchungMitarbeiter = True Then

                ' An empty employee, an empty date or blnNeueEingabe = False all leave the fields
                ' untouched.
                If cmbMitarbeiter.EvrovanJITSelectedText Is Nothing OrElse cmbMitarbeiter.EvrovanJITSelectedText.Equals("") Or Not blnNeueEingabe Or cdeDatum.Text.Equals("") Then Exit Sub
                intMitarbeiter = cmbMitarbeiter.EvrovanJITSelectedText
            Else

                If cmbKolonnen.EvrovanJITSelectedText Is Nothing OrElse cmbKolonnen.EvrovanJITSelectedText.Equals("") Or Not blnNeueEingabe Or cdeDatum.Text.Equals("") Then Exit Sub

                ' For a column booking, the first member found in Kolonne_Zusammenstellung stands
                ' in as the person whose model is read.
                intMitarbeiter = ZeitErfConnect.SqlConnector.GetOneValue("SELECT TOP 1 FID_AdressNr FROM Kolonnen_Zusammenstellung WHERE FID_KolonneID = " & UtilInt.NZ(cmbKolonnen.EvrovanJITSelectedValue))
            End If
            intAzNr = getArbeitszeitmodell(intMitarbeiter, cdeDatum.Text)

            ' A result of -99 locks the booking button and stops here, and any other result
            ' unlocks it. A result of -1 still fills the fields but skips the holiday adjustment
            ' further down.
            If intAzNr = -99 Then
                cmdBuchen.Enabled = False
                Exit Sub
            Else
                cmdBuchen.Enabled = True
            End If

            Dim stbVonText As String = ""
            Dim stbBisText As String = ""
            Dim strAZPause As String = ""
            Dim strAZBis As String = ""
            Dim strAzVon As String = ""
            Dim strAZName As String = ""

            Dim intTagesArbeitszeit As Integer = 0 'In Theorie muss dort immer 1 Stehen, da dies hier, angepasst auf die Kalender-Kalender_Satz_Id, ausgewertet wird
            ' getZFWerte fills the From/To/Pause texts, the model name and intTagesArbeitszeit
            ' through ByRef arguments, depending on the configured calculation mode.
            getZFWerte(stbVonText, stbBisText, strAZPause, strAZBis, strAzVon, strAZName, intMitarbeiter, dtDatum, intAzNr, intTagesArbeitszeit, frmParent.KonfStundenberechung)

            ' Reads whether the employee's target working-time record (address group 4) pays for
            ' holidays. This decides whether a work-free non-statutory holiday collapses to zero
            ' hours.
            Dim blnFeiertagBezahlen As Boolean = UtilBool.NZ(ZeitErfConnect.SqlConnector.GetOneValue("Select FeiertageBezahlen FROM ZF_Personal_SollArbeitszeiten WHERE AdrGruppe = 4 AND AdrNummer = " & intMitarbeiter))

            If intAzNr <> -1 Then
                ''Checken ob an diesem Tag ein Feiertag ist, wenn ja, Controls aktivieren - dies ist glw. in dieser Formulierungsform nötig, da sich ja die Rahmendaten noch ändern können 
                Dim intPhasenFeiertag As Integer = CInt(Vorgabe.GetVorgabewert("chkZeitErfFesteFeiertagBezahlen"))

                Dim objFeiertag As Feiertag = New Feiertag(dtDatum)
                ' On a statutory holiday, when the setting is 0, To is set equal to From with no
                ' pause, which yields zero hours.
                If objFeiertag.isGesetzlichFeiertag(dtDatum.Date) AndAlso intPhasenFeiertag = 0 Then
                    stbBisText = stbVonText
                    strAZPause = 0

                ElseIf objFeiertag.IsNichtGesetzlicherFeiertag(dtDatum.Date) Then
                    ''Allgemeinen Feiertag eintragen
                    Dim FTItem As FeiertagItem = objFeiertag.GetFeiertag(dtDatum)
                    If Not FTItem Is Nothing Then
                        If FTItem.Stunden > 0 AndAlso FTItem.IsArbeitsfrei = False Then
                            ' For a partly worked holiday, To is From plus the holiday's hours.
                            ' For example, From 07:00 with Stunden = 4 gives To "11:00" and pause
                            ' 0.
                            stbBisText = UtilDate.Convert(stbVonText).AddMinutes(FTItem.Stunden * 60).ToString("HH:mm")
                            strAZPause = 0
                        ElseIf FTItem.IsArbeitsfrei = True And blnFeiertagBezahlen = False Then
                            ' A work-free holiday that is not paid also collapses to zero
                            ' duration.
                            stbBisText = stbVonText
                            strAZPause = 0
                        End If
                    End If

                End If
            End If

            ''in Stundenart Arbeitsstunden wird nur die Pause eingelesen
            stbPause.Text = strAZPause
            ' txtMulti shows the name of the working-time model.
            txtMulti.Text = strAZName

            Cursor.Current = Cursors.WaitCursor

            ' In From/To mode the times are shown and SetArbeitszeit derives the hours from them.
            ' In Arbeitsstunden mode only the hours are computed.
            If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then

                stbVon.Text = stbVonText
                stbBis.Text = stbBisText

                SetArbeitszeit()

            Else
                ' Maps the day's category onto the overtime combo box. Values 2 and 3 both select
                ' index 2, and 4 selects index 3; 0 and 1 leave the combo unchanged.
                If intTagesArbeitszeit > 1 Then
                    If intTagesArbeitszeit = 2 Then
                        intTagesArbeitszeit = 3
                    End If
                    cmbÜstKat.SelectedIndex = intTagesArbeitszeit - 1
                End If

                SetArbeitszeitNachArbeitszeit(UtilDate.NZ(stbVonText), UtilDate.NZ(stbBisText), dtDatum, intMitarbeiter, UtilDouble.Convert(strAZPause))
            End If

            ' In Arbeitsstunden mode FormatText clears From/To, so the values stored next are
            ' taken from the cleared fields.
            Me.FormatText()
            blnAZSchonGeholt = True

            ' Remembers the From/To times as they appear after formatting.
            dtStdVon = UtilDate.NZ(stbVon.Text)
            dtstdBis = UtilDate.NZ(stbBis.Text)

        Catch ex As Exception
            ' Any failure leaves the flag False, so the next date event tries again.
            blnAZSchonGeholt = False
        Finally
            Cursor.Current = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' When the date field loses focus, the model is fetched only if a full-length valid date is
    ''' there and it was not fetched yet.
    ''' </summary>
    Private Sub DatumSDTP_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdeDatum.Leave
        If blnAZSchonGeholt = False Then
            If cdeDatum.Text.Length >= 10 AndAlso IsDate(cdeDatum.Text) Then SetArbeitszeitenFromAZModell()
        End If

        Try
            If UtilString.IsStringLeer(cdeDatum.Text) = False Then
                ' The target list is reloaded only when the month of the date differs from the
                ' month remembered in LastDateMonth. Errors here are ignored.
                If LastDateMonth <> getDatum().Month Then
                    LastDateMonth = getDatum().Month
                    frmParent.LoadSollist(cmbMitarbeiter.EvrovanJITSelectedText, 4, getDatum()) 'Adr-Gruppe 4 für Mitarbeiter
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every typed change invalidates the earlier lookup. Once the text reaches 10 characters and
    ''' parses as a date, the fields are refilled and focus goes back to the date field.
    ''' </summary>
    Private Sub cdeDatum_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdeDatum.TextDurchEingabeGeaendert
        blnAZSchonGeholt = False
        If cdeDatum.Text.Length >= 10 AndAlso IsDate(cdeDatum.Text) Then
            SetArbeitszeitenFromAZModell()
            cdeDatum.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pressing Enter always forces a fresh lookup, even for an unchanged date.
    ''' </summary>
    Private Sub cdeDatum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cdeDatum.KeyDown
        If e.KeyCode = Keys.Enter Then
            blnAZSchonGeholt = False
            SetArbeitszeitenFromAZModell()
        End If
    End Sub

    ''' <summary>
    ''' Computes hours for Arbeitsstunden mode. It takes the span between the model times, minus the
    ''' pause, minus hours already booked for the same person and day in ZF_Personal_Zeiten.
    ''' </summary>
    Private Sub SetArbeitszeitNachArbeitszeit(ByVal Von As DateTime, ByVal Bis As DateTime, ByVal dtdate As Date, ByVal intMitarbeiter As Integer, ByVal dblPause As Double)
        Dim dtAzEnd As DateTime = UtilDate.NZ("00:00")
        Dim dtAzEnd2 As DateTime = UtilDate.NZ("23:59")

        ''Fixschreibung von 0:00 auf 24:00 am Abend für Nachtschicht
        Dim dblStunden As Double
        ' A To time of 00:00 is read as midnight at the end of the day. For example, 22:00 to
        ' 00:00 gives (119 + 1) / 60 = 2.00 hours instead of a negative span.
        If Bis.TimeOfDay = dtAzEnd.TimeOfDay Then
            dblStunden = Math.Round((dtAzEnd2.Subtract(Von).TotalMinutes + 1) / 60, 2)
        Else
            dblStunden = Math.Round(Bis.Subtract(Von).TotalMinutes / 60, 2)
        End If

        'Pausenabzug z.B. für TimeEmotion
        'den Abzug teile ich mir von Day auf
        Dim dblPauseAusDBClockAusgleich As Double = ZeitErfConnect.SqlConnector.DSum("Pause", "ZF_Personal_Zeiten", "Buchungsdatum = CONVERT(datetime,'" & dtdate.Date & "') AND AdrNummer = " & intMitarbeiter)
        Dim dblSumStundenAusgleich As Double = ZeitErfConnect.SqlConnector.DSum("Menge", "ZF_Personal_Zeiten", "Buchungsdatum = CONVERT(datetime,'" & dtdate.Date & "') AND AdrNummer = " & intMitarbeiter)

        ' The Pause field shows only the part of the model pause not yet covered by pauses already
        ' booked that day. For example, 0.5 with 0.25 booked shows 0.25, and 0.75 booked shows 0.
        Dim dblPauseNewAusgleichAbzug As Double = IIf(UtilDouble.Convert(dblPause) - dblPauseAusDBClockAusgleich <= 0, 0, UtilDouble.Convert(dblPause) - dblPauseAusDBClockAusgleich)
        ' The full model pause is still subtracted from the hours. For example, 07:00 to 16:00 is
        ' 9.00 hours, minus 0.5 pause gives 8.5, and minus 3 already booked leaves 5.5.
        dblStunden = Math.Round(dblStunden - UtilDouble.NZ(dblPause), 2)

        stbPause.Text = CStr(dblPauseNewAusgleichAbzug)

        'Abzug der Buchung aus einer anderen eigenen Verwaltung (der Unterscheider sind Adr. + Datum)
        dblStunden = dblStunden - dblSumStundenAusgleich

        ' A negative result is shown as 0.
        txtStunden.Text = IIf(dblStunden < 0, 0, dblStunden)
        txtStunden.FormatText()
    End Sub

    ''' <summary>
    ''' Formats all time fields. In Arbeitsstunden mode From/To are emptied first, and only in the
    ''' other mode are the hours recomputed from them.
    ''' </summary>
    Private Sub FormatText()

        If frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then
            Me.stbVon.Text = ""
            Me.stbBis.Text = ""
        End If

        stbBis.FormatText()
        stbVon.FormatText()
        stbPause.FormatText()
        If Not frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
        txtStunden.FormatText()

    End Sub

    ''' <summary>
    ''' Derives the hours from the From/To/Pause fields. If either time is empty, it does nothing
    ''' and leaves txtStunden as it was.
    ''' </summary>
    Private Sub SetArbeitszeit()
        If stbVon.Text.Equals("") Or stbBis.Text.Equals("") Then Exit Sub

        Dim dtVon As DateTime = UtilDate.NZ(stbVon.Text)
        Dim dtBis As DateTime = UtilDate.NZ(stbBis.Text)
        Dim dtAzEnd As DateTime = UtilDate.NZ("00:00")
        Dim dtAzEnd2 As DateTime = UtilDate.NZ("23:59")

        Dim dblStunden As Double

        ''Fixschreibung von 0:00 auf 24:00 am Abend für Nachtschicht
        If dtBis.TimeOfDay = dtAzEnd.TimeOfDay Then
            ' The same midnight rule as above applies, so a To time of 00:00 counts up to 24:00.
            dblStunden = Math.Round((dtAzEnd2.Subtract(dtVon).TotalMinutes + 1) / 60, 2)
        Else
            dblStunden = Math.Round(dtBis.Subtract(dtVon).TotalMinutes / 60, 2)
        End If

        ' The pause is subtracted as hours. For example, 07:00 to 16:00 with pause 0.75 gives
        ' 8.25, and no lower bound is applied here.
        txtStunden.Text = Math.Round(dblStunden - UtilDouble.NZ(stbPause.Text), 2)

        txtStunden.FormatText()

    End Sub

    ''' <summary>
    ''' The three change handlers for From, To and Pause recompute the hours only outside
    ''' Arbeitsstunden mode, where those fields are cleared.
    ''' </summary>
    Private Sub VonDTP_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stbVon.TextWurdeGeaendert
        If Not frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
    End Sub

    Private Sub BisDTP_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stbBis.TextWurdeGeaendert
        If Not frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
    End Sub

    Private Sub PauseNUP_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles stbPause.TextWurdeGeaendert
        If Not frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then SetArbeitszeit()
    End Sub

    ''' <summary>
    ''' True puts the marker "Zeitausgleich " in front of the remark. False removes its first
    ''' occurrence if present, keeping any other remark text.
    ''' </summary>
    Private Sub ZeitausgleichControls(ByVal Zeitausgl As Boolean)
        If Zeitausgl = True Then
            txtBemerkung.Text = "Zeitausgleich " & txtBemerkung.Text
        Else
            If txtBemerkung.Text.Contains("Zeitausgleich ") Then
                txtBemerkung.Text = txtBemerkung.Text.Remove(txtBemerkung.Text.IndexOf("Zeitausgleich "), "Zeitausgleich ".Length)
            End If
        End If
    End Sub


#End Region

#Region "Typ"

    Private Sub cmbTyp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTyp.SelectedIndexChanged
        ' Index 1 adds the Zeitausgleich marker. Index 3 enables the Auslöse controls and presets
        ' cost centre and wage type. All other indexes disable the Auslöse controls and remove the
        ' marker.
        Select Case cmbTyp.SelectedIndex
            Case 1
                AusloeseControls(False)
                ZeitausgleichControls(True)
            Case 2
                AusloeseControls(False)
                ZeitausgleichControls(False)
            Case 3
                AusloeseControls(True)
                ZeitausgleichControls(False)
                SetKSTundLAAusloese() 'KST & LOhnart automatisch suchen
            Case Else
                AusloeseControls(False)
                ZeitausgleichControls(False)
        End Select
    End Sub

    Private Sub SetKSTundLAAusloese()
        ' An empty setting leaves the matching combo box unchanged.
        Dim KSTAusloese As String = UtilString.NZ(Vorgabe.GetVorgabewert("cboAuslöseKST", ""))
        Dim LAAusloese As String = UtilString.NZ(Vorgabe.GetVorgabewert("cboAuslöseLohnart", ""))

        If Not KSTAusloese.Equals("") Then cmbKST.EvrovanJITSelectedText = KSTAusloese
        If Not LAAusloese.Equals("") Then cmbLA.EvrovanJITSelectedText = LAAusloese
    End Sub

#End Region

#Region "Multinational"
    ''' <summary>
    ''' Shows or hides the wage field. The wage-type, cost-centre and model-name controls then move
    ''' to the Y positions of the From/To/Pause rows, or one row lower (To/Pause/Hours) when the
    ''' wage field is visible.
    ''' </summary>
    Public Sub LohnkostenAktiviert(ByVal blnAktiviert)
        txtLohn.Visible = blnAktiviert
        lblLohnAusloese.Visible = blnAktiviert

        Dim dblPosYStdVonLabel As Integer = EvrovanLabel5.Location.Y
        Dim dblPosYStdVon As Integer = stbBis.Location.Y
        Dim dblPosYStdbisLabel As Integer = EvrovanLabel6.Location.Y
        Dim dblPosYStdBis As Integer = stbPause.Location.Y
        Dim dblPosYPauseLabel As Integer = EvrovanLabel7.Location.Y
        Dim dblPosYPause As Integer = txtStunden.Location.Y

        If Not blnAktiviert Then
            dblPosYStdVonLabel = EvrovanLabel4.Location.Y
            dblPosYStdVon = stbVon.Location.Y
            dblPosYStdbisLabel = EvrovanLabel5.Location.Y
            dblPosYStdBis = stbBis.Location.Y
            dblPosYPauseLabel = EvrovanLabel6.Location.Y
            dblPosYPause = stbPause.Location.Y
        End If

        'Pos von SollLohn
        EvrovanLabel10.Location = New Point(EvrovanLabel10.Location.X, dblPosYStdVonLabel)
        cmbLA.Location = New Point(cmbLA.Location.X, dblPosYStdVon)
        txtLABezeichnung.Location = New Point(txtLABezeichnung.Location.X, dblPosYStdVon)
        EvrovanLabel9.Location = New Point(EvrovanLabel9.Location.X, dblPosYStdbisLabel)
        cmbKST.Location = New Point(cmbKST.Location.X, dblPosYStdBis)
        txtKSTBezeichnung.Location = New Point(txtKSTBezeichnung.Location.X, dblPosYStdBis)
        EvrovanLabel8.Location = New Point(EvrovanLabel8.Location.X, dblPosYPauseLabel)
        txtMulti.Location = New Point(txtMulti.Location.X, dblPosYPause)

    End Sub
#End Region

#Region "Suche"

    ''' <summary>
    ''' Right-clicking the group box opens the booking popup.
    ''' </summary>
    Private Sub GBZeitEingabe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grpBox.MouseDown
        If e.Button = MouseButtons.Right Then
            PopUpBuchen()
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking the project combo offers a search for equipment or for orders.
    ''' </summary>
    Private Sub cmbProj_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbProj.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim objPU As PopUp = New PopUp(Me)
            objPU.AddItem("Ausstattung suchen ...", AddressOf AusstattungBuchen)
            objPU.AddItem("Aufträge suchen", "Suchen", AddressOf ProjektSuchen)
            objPU.Show()
        End If
    End Sub

    Private Sub AusstattungBuchen()

        ' Fields change only when a result with AnlageID above 0 is returned.
        Dim objAnlage As KDAnlage = KDAnlage.Suchen()

        If IsNothing(objAnlage) = False Then
            If UtilInt.NZ(objAnlage.AnlageID, -1) > 0 Then

                AusstattungFelderAnpassen(True)

                frmParent.AusstattungBuchen = True

                lblAusstattung.Text = "Kunde: " & objAnlage.AnlageAdresse.Name1 & "    Anlage: " & objAnlage.Bezeichnung

                ' The project text becomes the customer number plus the equipment name. The remark
                ' gets the same details, added after a space when text already exists.
                cmbProj.Text = objAnlage.AnlageAdresse.Nummer & " " & objAnlage.Bezeichnung
                If txtBemerkung.Text.Equals("") = False Then
                    txtBemerkung.Text = txtBemerkung.Text & " " & objAnlage.AnlageAdresse.Nummer & " " & objAnlage.AnlageAdresse.Name1 & ", " & objAnlage.Bezeichnung
                Else
                    txtBemerkung.Text = objAnlage.AnlageAdresse.Nummer & " " & objAnlage.AnlageAdresse.Name1 & ", " & objAnlage.Bezeichnung
                End If

                ' Keeps the customer number and equipment ID of the selected equipment in form
                ' fields.
                intAusstattungAdrNummer = objAnlage.AnlageAdresse.Nummer
                intAusstattungNummer = objAnlage.AnlageID
            End If
        End If
    End Sub

    Private Sub AusstattungFelderAnpassen(ByVal blnAusstattung As Boolean)
        lblAusstattung.Visible = blnAusstattung
    End Sub

    Private Sub ProjektSuchen()
        Dim objGaraSuche As evrovanProjektRegieSuche = New evrovanProjektRegieSuche
        Dim p As Quatero.Basis.Globals = New Quatero.Basis.Globals()

        ' Single selection is configured, and each selected entry sets the project combo from its
        ' second element (index 1), so the last entry wins.
        objGaraSuche.ProgID = m_ZeitErfMain.GetProgID()
        objGaraSuche.VorgangArtWechselErlauben = True
        objGaraSuche.AllowMultiSelect = False
        If (objGaraSuche.SucheStarten("", True, True, "ProjektSuche")) = True Then
            Dim colGewaehlteVorgaenge As Collection
            colGewaehlteVorgaenge = objGaraSuche.GetGewählteVorgänge()
            Dim strWerte() As String
            For Each strWerte In colGewaehlteVorgaenge
                cmbProj.EvrovanJITSelectedValue = strWerte(1)
                cmbProj.EvrovanJITSelectedText = strWerte(1)
            Next
        End If
    End Sub

    Private Sub cmbMitarbeiter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbMitarbeiter.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim objPu As PopUp = New PopUp(Me)
            objPu.AddItem("Mitarbeiter suchen", "Suchen", AddressOf MitarbeiterSuchen)
            objPu.Show()
        End If
    End Sub

    ''' <summary>
    ''' If the search returns nothing, the combo is left unchanged. Otherwise both value and text
    ''' are set to the address number.
    ''' </summary>
    Private Sub MitarbeiterSuchen()
        Dim objADR As Adresse = Adresse.Suchen(AdrGruppe.Personal)
        If objADR Is Nothing Then Exit Sub
        cmbMitarbeiter.EvrovanJITSelectedValue = objADR.Nummer
        cmbMitarbeiter.EvrovanJITSelectedText = objADR.Nummer
    End Sub


#End Region

#Region "Prüfen"

    ''' <summary>
    ''' Committing a project choice and leaving the project, employee, wage-type or date fields all
    ''' re-evaluate whether booking is allowed.
    ''' </summary>
    Private Sub cmbProj_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProj.SelectionChangeCommitted
        BuchenSperrenFreigeben()
    End Sub

    Private Sub cmbProj_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProj.Leave
        BuchenSperrenFreigeben()
    End Sub

    Private Sub SetPorjValueByText()

    End Sub

    Private Sub cmbMitarbeiter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMitarbeiter.Leave
        BuchenSperrenFreigeben()
    End Sub

    ''' <summary>
    ''' Runs on every text change of cmbKolonnen. When the setting is missing its default is "-1",
    ''' which enables the check, and columns with mixed models then skip the lock evaluation.
    ''' </summary>
    Private Sub cmbKolonnen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKolonnen.TextWurdeGeaendert

        If Vorgabe.GetVorgabewert("chkKolonneNurBeiSelbenAZModellBuchen", "-1").Equals("-1") Then
            If Not IsAzGleichKolonne() Then
                Exit Sub
            End If
        End If

        BuchenSperrenFreigeben()
    End Sub

    ''' <summary>
    ''' Returns True when no column is selected or all members share one model. Otherwise it shows a
    ''' notice and returns False.
    ''' </summary>
    Private Function IsAzGleichKolonne() As Boolean

        If Not IsNothing(cmbKolonnen.EvrovanJITSelectedValue) Then
            Dim [continue] As Boolean

            ' If the date field does not hold a valid date, the check uses today instead.
            If IsDate(cdeDatum.Text) Then
                [continue] = ZeitErfAllgemein.KolonneGleichesAZ(cmbKolonnen.EvrovanJITSelectedValue, UtilDate.NZ(cdeDatum.Text))
            Else
                [continue] = ZeitErfAllgemein.KolonneGleichesAZ(cmbKolonnen.EvrovanJITSelectedValue, DateTime.Now)
            End If

            If Not [continue] Then
                MessageBox.Show("Die Mitarbeiter der Kolonne haben unterschiedliche Arbeitszeitmodelle.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        End If

        Return True
    End Function

    Private Sub cdeDatum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdeDatum.GotFocus
        BuchenSperrenFreigeben()
    End Sub

    ''' <summary>
    ''' Trägt den SelectedText des Combobox Datensatzes ein und gibt eine Auskunft ob dieser Text in der DatenGrid vorkommt bzw. eingetragen wurde
    ''' </summary>
    ''' <param name="txtText"></param>
    ''' <param name="txtTextColumn"></param>
    ''' <param name="dtDatatable"></param>
    ''' <param name="objCmb"></param>
    ''' <returns>gibt bei Fund den Wert True andernfalls den Wert False zurück</returns>
    ''' <remarks></remarks>
    Private Function CheckifTextinDG(ByVal txtText As String, ByVal txtTextColumn As String, ByVal dtDatatable As DataTable, Optional ByRef objCmb As EvrovanComboBoxJustInTime = Nothing) As Boolean
        ' Trimmed empty text counts as found. On the first matching row, the combo box (if given)
        ' gets that value. Any exception, such as a missing column, yields False.
        Try
            txtText = txtText.Trim()
            If txtText = "" Then Return True

            For Each dr As DataRow In dtDatatable.Rows
                If dr(txtTextColumn) = txtText Then
                    If Not IsNothing(objCmb) Then objCmb.EvrovanJITSelectedValue = dr(txtTextColumn)
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the project type of the first row with a matching project number, or "" when none
    ''' matches.
    ''' </summary>
    Private Function GetProjArtByProjNr(ByVal ProjNr As String) As String
        For Each dr As DataRow In m_ProjektDataTable.Rows
            If dr("ProjektNr") = ProjNr Then Return dr("ProjektArt")
        Next
        Return ""
    End Function

    Private Sub cmbLA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLA.Leave
        BuchenSperrenFreigeben()
    End Sub

    ''' <summary>
    ''' Runs when the cost-centre field is left. Outside the vacation/sick cost types it re-enables
    ''' the type combo box.
    ''' </summary>
    Private Sub cmbKST_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKST.Leave
        BuchenSperrenFreigeben()

        If IsKSTUrlaubOKrank() = False Then
            cmbTyp.Enabled = True
        End If

        ' When intSatzID is 0 or more, the time fields keep their read-only state and no query is
        ' opened.
        If intSatzID > -1 Then Exit Sub

        stbVon.ReadOnly = False
        stbBis.ReadOnly = False
        stbPause.ReadOnly = False

        If blnUrlaubKrankAbfrage Then
            OeffneUrlaubKrankAbfrage()
        End If
    End Sub

    ''' <summary>
    ''' True only for a non-empty cost centre whose Kostenart is 3 or 4. Quotes are doubled before
    ''' being placed in the SQL text.
    ''' </summary>
    Private Function IsKSTUrlaubOKrank() As Boolean

        If Not cmbKST.EvrovanJITSelectedText = "" Then
            Dim intBosy As Integer = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Kostenart FROM Kostenstellen WHERE KostenStelle = '" & Replace(CStr(cmbKST.EvrovanJITSelectedText), "'", "''") & "'"))

            If intBosy = 3 Or intBosy = 4 Then

                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Enter in the cost-centre field opens the vacation/sick query directly, without checking
    ''' blnUrlaubKrankAbfrage.
    ''' </summary>
    Private Sub cmbKST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKST.KeyDown
        If e.KeyCode = Keys.Enter Then OeffneUrlaubKrankAbfrage()
    End Sub

#End Region

End Class
