' Books a block of working time for either a single employee or a whole crew (Kolonne), and
' provides the form's helpers for type selection, field visibility, the right-click menu and
' keyboard shortcuts. The booking click handler checks permission and input, then runs a chain of
' guards: optional overlap check, licence count, crew working-time model, season, overwrite
' confirmation and closed month. Only then does it build a ZeitErfBuchenBlockzeit and call Buchen
' or KolonneBuchen, and finally resets the form through neuAnlegen. The shared flag
' BuchungMitarbeiter selects employee or crew mode throughout; the popup menu's Kolonnen and
' Mitarbeiter entries switch it and reload the matching combo box.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry.RegistryBool
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Sonstiges
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.DataSets.ZF_Kolonnen
Imports Quatero.Basis.DataSets
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Projektauftrag.Datenzugriff.Projektauftrag_DataSetTableAdapters

Partial Public Class ZeitErfBlockzeitEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Every failed guard returns early without writing anything, so the booking object at the end
    ''' is created only after all checks have passed. Exceptions thrown inside the Try block are
    ''' shown as a plain message box.
    ''' </summary>
    Private Sub cmdBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuchen.Click

        ' Eine Blockzeit wird gebucht
        If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.ArbeitszeitenErfassen, True) = False Then Return

        ' The date part is fixed so that only the time of day varies. These defaults are used
        ' as-is in Arbeitsstunden mode, where the time fields are not read.
        Dim vonSZeitImZ As String = "30.12.1899 16:45"
        Dim bisSZeitImZ As String = "30.12.1899 08:00"
        ' Only in modes other than Arbeitsstunden are the from/to time fields relevant, so only
        ' then is SetArbeitszeit called.
        If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
            SetArbeitszeit()
        End If

        Cursor.Current = Cursors.WaitCursor

        ' === Wenn der Konfigurationseinstellung nach, 
        '    Soll als Ist automatisch oder Stunden definiert sind,
        '     Dann soll vor dem Buchen gefragt werden, wie JETZT zu buchen ist ===========

        Dim SollAlsIstOderStunden As ZeitErfBlockzeitSollAlsIstOderStunden.SollAlsIstOderStunden =
            ZeitErfBlockzeitSollAlsIstOderStunden.SollAlsIstOderStunden.undefiniert
        ' When this registry option is on, the user must decide per booking between Soll als Ist
        ' and hours. Cancelling the dialog aborts the whole booking.
        If GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "chkSollAlsIstOderStunden", False) = True Then
            ' Es steht zur Klärung an, ob Soll ALS Ist zu buchen ist oder Stunden
            Dim klaerefenster As New ZeitErfBlockzeitSollAlsIstOderStunden
            If klaerefenster.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen value is used later only to decide whether the time unit becomes
                ' SollGleichIst.
                SollAlsIstOderStunden = klaerefenster.Result
            Else
                ' Abbrechen
                MessageBox.Show("Es wurden keine Angaben gemacht, das Buchen wird abgebrochen.", "Abbruch Buchen", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                Return
            End If
        End If

        Try
            Dim von1 As String
            Dim bis1 As String
            Dim datv As String()
            Dim datb As String()
            Dim SatzID As Integer
            Dim Von As String
            Dim Bis As String
            Dim VonS As String
            Dim BisS As String
            Dim AdrNr As Integer
            Dim kolID As Integer
            Dim stunden As Double
            Dim lohn As Double
            Dim LohnartID As Integer
            Dim Pause As Double
            Dim importMulti As Double
            Dim Bemerkung As String
            Dim intAbbruch As Integer

            Dim projArt As String
            Dim projNr As String

            Dim kst As String
            Dim typ As Integer
            Dim ÜstKat As Integer
            Dim Tage As Double
            Dim Auslöser As Integer

            ' In VB, And binds tighter than Or, so this reads as (employee mode and an employee
            ' selected) or (crew mode and a crew selected). The NZ default of 0 makes an empty
            ' selection fail the check.
            If BuchungMitarbeiter And UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText, 0) <> 0 Or Not BuchungMitarbeiter And UtilInt.NZ(cmbKolonne.EvrovanJITSelectedValue, 0) <> 0 Then
                '   Datum von - bis
                If (txtDatumVon.Text <> "" And txtDatumBis.Text <> "" AndAlso IsDate(txtDatumVon.Text)) And IsDate(txtDatumBis.Text) Then
                    If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
                        If Not IsDate(txtDatumVon.Text) And Not IsDate(txtDatumBis.Text) Then
                            If cmbTyp.SelectedIndex <> 3 Then
                                ' kein Datum angegeben
                                EvrovanMsgBox.Show("Sie müssen eine Zeitspanne angeben.", EvrovanMsgBoxStyle.ButtonOKOnly, "!!! INFO !!!")
                            End If
                        End If
                    End If
                    ' The dates are split on dots and rebuilt from the first three parts, so
                    ' "05.03.2024" becomes "05.03.2024 00:00:00".
                    datv = txtDatumVon.Text.Split(CChar("."))
                    datb = txtDatumBis.Text.Split(CChar("."))
                    If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
                        ' Only the hour and minute parts are taken. For example "7:30" gives
                        ' "30.12.1899 7:30:00". A value without a colon makes temp(1) throw, and
                        ' the Catch below reports it.
                        Dim temp As String() = txtVon.Text.Split(CChar(":"))
                        Dim tempb As String() = txtBis.Text.Split(CChar(":"))
                        vonSZeitImZ = "30.12.1899 " & temp(0) & ":" & temp(1) & ":00"
                        bisSZeitImZ = "30.12.1899 " & tempb(0) & ":" & tempb(1) & ":00"
                    End If
                    '  Die Datumsangaben für die Zeitspanne
                    '  bzw. den Einzeltag
                    von1 = datv(0) & "." & datv(1) & "." & datv(2) & " " & "00:00:00"
                    bis1 = datb(0) & "." & datb(1) & "." & datb(2) & " " & "00:00:00"

                    ' Every input is normalised with NZ, so empty text boxes become 0 or an empty
                    ' string instead of failing conversion.
                    SatzID = intSatzID
                    Von = von1
                    Bis = bis1
                    VonS = vonSZeitImZ
                    BisS = bisSZeitImZ
                    AdrNr = UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText)
                    kolID = UtilInt.NZ(cmbKolonne.EvrovanJITSelectedValue)
                    stunden = UtilDouble.NZ(txtStunden.Text)
                    lohn = UtilDouble.NZ(txtLohn.Text)
                    LohnartID = UtilInt.NZ(cmbLA.EvrovanJITSelectedText)
                    Pause = UtilDouble.NZ(txtPause.Text)
                    importMulti = UtilDouble.NZ(txtMulti.Text)
                    Bemerkung = UtilString.NZ(txtBemerkung.Text)

                    If BuchungMitarbeiter = True Then
                        ' The working-time model is loaded for the employee and the start date
                        ' before any of the checks below run.
                        getArbeitszeitmodell(UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText), CDate(Von))
                    End If

                    '   Die Projektdaten werden benötigt, wenn die stunden für das Projekt registriert werden sollen
                    projArt = ""
                    projNr = ""
                    ' CheckifTextinDG is called before the project number is read, so the
                    ' selection is checked against m_ProjektDataTable first. Project art and
                    ' number stay empty strings when no project text is entered.
                    CheckifTextinDG(cmbProj.EvrovanJITSelectedText, "ProjektNr", m_ProjektDataTable, cmbProj)
                    If Not IsNothing(cmbProj.EvrovanJITSelectedText) AndAlso Not Equals(cmbProj.Text.Trim, "") Then
                        projNr = UtilString.NZ(cmbProj.EvrovanJITSelectedText)
                        projArt = UtilString.NZ(GetProjArtByProjNr(cmbProj.EvrovanJITSelectedText))
                    End If

                    kst = UtilString.NZ(cmbKST.EvrovanJITSelectedText)
                    typ = UtilInt.NZ(cmbTyp.SelectedIndex)
                    ÜstKat = UtilInt.NZ(cmbÜstKat.SelectedIndex)
                    Tage = UtilDouble.NZ(txtTag.Text)
                    ' -1 is the default when no Auslöse entry is selected, unlike the 0 default
                    ' used for the other combos.
                    Auslöser = UtilInt.NZ(cmbAusloese.EvrovanJITSelectedValue, -1)

                    '==================================================================================


                    '############################### Neue Logik: Überschneidende Zeitspannen ##########
                    If Vorgabe.GetVorgabewert("chkZeitüberschneidungNichtZulassen", "1").Equals("-1") Then

                        ' Die Überschneidung bezieht sich immer auf Gemachte Buchungen eines bestimmten Tages

                        ' Aktuell wird nur für Mitarbeiterbuchung geprüft.

                        Dim dtResult As DataTable = ZeitErfAllgemein.Zeitueberschneidung(AdrNr, CDate(txtDatumVon.Text), txtVon.Text, txtBis.Text)


                        ' A single overlapping booking is shown with its own from/to times.
                        ' Several overlaps are listed line by line in the ElseIf branch. Either
                        ' case aborts the booking.
                        If Not dtResult Is Nothing AndAlso dtResult.Rows.Count = 1 Then
                            ' Sie können folgende Zeiten nicht gleichzeitig buchen
                            Dim vonZeit As DateTime = UtilDate.NZ(dtResult.Rows(0)(0))
                            Dim bisZeit As DateTime = UtilDate.NZ(dtResult.Rows(0)(1))

                            EvrovanMsgBox.Show("Die folgende Zeit kann nicht gebucht werden:" & vbCrLf & vbCrLf &
                                            "Von: " & txtVon.Text & " Uhr       Bis: " & txtBis.Text + _
                                            vbCrLf + vbCrLf + _
                                            "Sie überschneidet sich mit folgender bereits gebuchten Zeit:" + vbCrLf + vbCrLf + _
                                            "Von: " & vonZeit.ToString("HH:mm") & "Uhr      Bis: " & bisZeit.ToString("HH:mm"), EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureExclamation, "Hinweis")

                            Return

                        ElseIf Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 1 Then
                            ' Sie können folgende Zeiten nicht gleichzeitig buchen
                            ' Vorhandene Angaben:

                            Dim zeitenText As String = ""
                            For Each dr As DataRow In dtResult.Rows

                                ' Each overlapping row contributes one "Von/Bis" line built from
                                ' its first two columns, formatted as HH:mm.
                                zeitenText = zeitenText + vbCrLf + "Von: " & UtilDate.Convert(dr.Item(0)).ToString("HH:mm") & "Uhr      Bis: " & UtilDate.Convert(dr.Item(1)).ToString("HH:mm")
                            Next
                            EvrovanMsgBox.Show("Die folgende Zeit kann nicht gebucht werden:" & vbCrLf & vbCrLf &
                                            "Von: " & txtVon.Text & " Uhr       Bis: " & txtBis.Text + _
                                            vbCrLf + vbCrLf + _
                                            "Sie überschneidet sich mit folgender bereits gebuchten Zeit:" + vbCrLf & zeitenText, EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureExclamation, "Hinweis")

                            Return
                        End If


                    End If
                    '############################

                    If BuchungMitarbeiter And intAbbruch = -1 Then Return

                    ' Array mit Mitarbeitern erstellen, um zu überprüfen, ob durch die Buchung die Lizenz überschritten wird
                    Dim arMitarbeiter As New Collections.Generic.List(Of Integer)

                    ' In employee mode only the selected employee is counted. In crew mode every
                    ' member returned for kolID is added, so a crew of 5 adds 5 entries to the
                    ' licence check.
                    If BuchungMitarbeiter Then
                        arMitarbeiter.Add(AdrNr)
                    Else
                        Dim ta As New Quatero.Basis.DataSets.ZF_KolonnenTableAdapters.Kolonnen_ZusammenstellungTableAdapter
                        Dim mit As ZF_Kolonnen.Kolonnen_ZusammenstellungRow
                        For Each mit In ta.GetDataByKolonneID(kolID)
                            arMitarbeiter.Add(mit.FID_AdressNr)
                        Next
                    End If


                    ' The licence limit comes from the main form passed in through the ZeitErfMain
                    ' property, so that property must be set before booking.
                    If Not Pruefen_AnzahlMitarbeiter(arMitarbeiter, CDate(Von), m_ZeitErfMain.LizenzAnz) Then
                        EvrovanMsgBox.Show("Mehr Mitarbeiter als die Lizenz erlaubt!", EvrovanMsgBoxStyle.ButtonOKOnly, "Lizenzüberschreitung")

                        Exit Sub
                    End If

                    ' Hier eine Prüfung machen, ob die Kolonne nur mit selben AZ-Modell gebucht werden darf.
                    ' In der Gebucht-Tabelle der Kolonne wird die Kolonne zum ersten Mitarbeiter angezeigt
                    If Not BuchungMitarbeiter Then
                        ' The crew check runs only for crew bookings, and only when this setting
                        ' is true; IsAzGleichKolonne decides whether to abort.
                        If CBool(Vorgabe.GetVorgabewert("chkKolonneNurBeiSelbenAZModellBuchen", CStr(False))) Then
                            If Not IsAzGleichKolonne() Then
                                Return
                            End If
                        End If
                    End If

                    ' Mitarbeiterzuschnitt
                    If BuchungMitarbeiter Then
                        ' Check if the Time is between the right saison settings
                        Dim bc As New ZeitErfBuchenClass
                        ' The season check is made only for employee bookings, against the full
                        ' date span from Von to Bis.
                        If bc.BuchungsZeitInSaisonAZ(AdrNr, CDate(Von), CDate(Bis)) = False Then Return

                    End If


                    ' Type index 3 matches the "A" flag in Settyp, and its records are looked up
                    ' in ZF_Personal_Ausloese by ID. All other types are looked up in
                    ' ZF_Personal_Zeiten by SatzID.
                    If typ = 3 Then
                        If ZeitErfConnect.SqlConnector.DCount("ID", "ZF_Personal_Ausloese", "ID = " & intSatzID) > 0 Then
                            ' An existing record means an edit. The user must confirm, and
                            ' answering No ends the booking without saving.
                            Dim msg = EvrovanMsgBox.Show("Sie möchten einen bereits bestehenden Datensatz ändern." &
                                                      "Die Eingabedaten dieser Änderung werden keiner weiteren Prüfung unterzogen.",
                                                      EvrovanMsgBoxStyle.ButtonYesNo, "Speichern", "Nicht speichern", "Hinweis")
                            ' No?
                            If msg = EvrovanMsgBoxResult.EvrovanNo Then
                                Exit Sub
                            End If
                        Else

                        End If
                    Else
                        If ZeitErfConnect.SqlConnector.DCount("SatzID", "ZF_Personal_Zeiten", "SatzID = " & intSatzID) > 0 Then
                            Dim msg = EvrovanMsgBox.Show("Sie möchten einen bereits bestehenden Datensatz ändern." &
                                                      "Die Eingabedaten dieser Änderung werden keiner weiteren Prüfung unterzogen.",
                                                      EvrovanMsgBoxStyle.ButtonYesNo, "Speichern", "Nicht speichern", "Hinweis")
                            ' No?
                            If msg = EvrovanMsgBoxResult.EvrovanNo Then
                                Exit Sub
                            End If
                        Else

                        End If
                    End If



                    ' Prüfen, ob das Buchungsdatum in einem bereits abgeschlossenen Monat liegt
                    If UtilBool.Convert(Vorgabe.GetVorgabewert("ZFBearbNMonatsabsch", CStr(True))) = True Then
                        ' The month check counts closure rows for this employee and the month
                        ' string of the start date. With the setting's default of True, it applies
                        ' unless it is switched off.
                        Dim vgCount As Integer = UtilInt.NZ(ZeitErfConnect.SqlConnector.DCount("ID", "ZeitErf_Monatsabschluß", "AdrNr = " & AdrNr & " AND Monat = '" & EvrovanCalendar.GetDatumsStringMonat(CDate(Von)) & "'"), 0)
                        If vgCount > 0 Then
                            EvrovanMsgBox.Show("Der Buchungssatz kann nicht geändert werden, da bereits ein Monatsabschluss für diesen Mitarbeiter und diesen Monat durchgefuhrt wurde", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureCritical, "", "", "ZeiterfBuchungenEingabe", "MonatsabschlVorha", "Monat abgeschlossen")
                            Exit Sub
                        End If
                    End If

                    ' Für alle anderen Fälle Übergibuchung für die Einzelbuchung vornehmen
                    Dim blockzeit As New ZeitErfBuchenBlockzeit(intSatzID, _
                                                                projArt, projNr, AdrNr,
                                                                4, Von, Bis, VonS, BisS, Pause,
                                                                stunden,
                                                                lohn,
                                                                LohnartID,
                                                                kst, importMulti,
                                                                typ, Bemerkung, ÜstKat,
                                                                Auslöser, Me, Tage, dtStdVon, dtstdBis, intAusstattungNummer, intAusstattungAdrNummer)


                    ' The employee message flag is set before Buchen or KolonneBuchen is called.
                    blockzeit.blnNachrichtAnz = True ' Die Mitarbeiter Nachricht erstellen

                    Dim zeitEinheit As ZeitErfBuchungsTypen
                    ' Only an explicit Soll als Ist choice overrides the configured unit. Both the
                    ' hours choice and the undefined state (dialog not shown) fall back to
                    ' frmParent.KonfStundenberechung.
                    If SollAlsIstOderStunden = ZeitErfBlockzeitSollAlsIstOderStunden.SollAlsIstOderStunden.SollalsIst Then
                        zeitEinheit = ZeitErfBuchungsTypen.SollGleichIst
                    Else
                        zeitEinheit = frmParent.KonfStundenberechung
                    End If
                    If BuchungMitarbeiter Then
                        ' The same booking object either books the single employee or is applied
                        ' to every member of kolID.
                        blockzeit.Buchen(zeitEinheit)
                        ' Mitarbeiterbuchung
                    Else

                        ' Kolonnenbuchung
                        blockzeit.KolonneBuchen(kolID, zeitEinheit)
                    End If


                    ' In Arbeitsstunden mode the day's booked quantity is compared with the
                    ' working time. For example, az 8 and geb 6 gives 2 > 0, so nextSingleBooking
                    ' becomes False; with geb 8 it stays True.
                    Dim nextSingleBooking As Boolean = True
                    If frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then
                        Dim az = getArbeitszeit(AdrNr, CDate(Von))
                        Dim geb = ZeitErfConnect.SqlConnector.DSum("Menge", "ZF_Personal_Zeiten", "Buchungsdatum = CONVERT(datetime,'" &
                                                                   UtilDate.Convert(Von).Date & "') AND AdrNummer = " & AdrNr)
                        If az - geb > 0 Then
                            nextSingleBooking = False
                        End If
                    End If

                    ' This caller passes True as the first argument, whereas the menu, F2 and
                    ' button callers pass False.
                    neuAnlegen(True, nextSingleBooking)
                Else
                    EvrovanMsgBox.Show("Sie müssen ein Datum angeben", EvrovanMsgBoxStyle.ButtonOKOnly, "!!! INFO !!!")
                End If
            Else
                EvrovanMsgBox.Show("Es muss ein Mitarbeiter angegeben werden", EvrovanMsgBoxStyle.ButtonOKOnly, "!!! INFO !!!")
            End If

        Catch ex As Exception
            ' Any exception is reduced to its message. The Finally block still resets the cursor.
            MsgBox(CStr(ex.Message))


        Finally
            ' Cursor zurück
            Cursor.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The Soll/Ist data is reloaded for the selected employee and date before the bookings list,
    ''' and the form is then marked ready for a new entry.
    ''' </summary>
    Public Sub refreshafterBuchen()
        ' Die Daten im Parentform neu laden
        Call frmParent.LoadSollist(UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText), 4, getDatum)
        Call frmParent.LoadBuchungen(False)

        blnNeueEingabe = True
    End Sub

    ''' <summary>
    ''' The flags are tested in a fixed order (ZA, then bez, then A), so a row with several flags
    ''' set takes the first match. A missing row or no flag gives index 0.
    ''' </summary>
    Private Sub Settyp(Optional ByRef row As DataGridViewRow = Nothing)
        If row Is Nothing Then
            cmbTyp.SelectedIndex = 0

        Else
            ' Übergabe geladene Zeilen
            If UtilBool.NZ(row.Cells("ZA").Value, False) Then
                cmbTyp.SelectedIndex = 1
            ElseIf UtilBool.NZ(row.Cells("bez").Value, False) Then
                cmbTyp.SelectedIndex = 2
            ElseIf UtilBool.NZ(row.Cells("A").Value, False) Then
                cmbTyp.SelectedIndex = 3
            Else
                cmbTyp.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the exact texts "Ü1" to "Ü6" map to indexes 1 to 6. Any other value, including an empty
    ''' cell, selects index 0.
    ''' </summary>
    Private Sub SetÜKat(Optional ByRef row As DataGridViewRow = Nothing)
        If row Is Nothing Then
            cmbÜstKat.SelectedIndex = 0
        Else
            Dim ÜKat As String
            ÜKat = UtilString.NZ(row.Cells("ÜKat").Value, 0)
            Select Case ÜKat
                Case "Ü1"
                    cmbÜstKat.SelectedIndex = 1
                Case "Ü2"
                    cmbÜstKat.SelectedIndex = 2
                Case "Ü3"
                    cmbÜstKat.SelectedIndex = 3
                Case "Ü4"
                    cmbÜstKat.SelectedIndex = 4
                Case "Ü5"
                    cmbÜstKat.SelectedIndex = 5
                Case "Ü6"
                    cmbÜstKat.SelectedIndex = 6
                Case Else
                    cmbÜstKat.SelectedIndex = 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' True switches the form into Auslöse mode: the amount label becomes "Betrag", the Auslöse
    ''' combo is shown, and the time, pause, hours, multiplier and overtime inputs are hidden. False
    ''' reverses this.
    ''' </summary>
    Private Sub AusloeseControls(ByVal blnAusloesen As Boolean)
        ' Methode um die Auslöseelemente anzeigen bzw. die Eingabefelder auszublenden

        ' neue Vorgabe 20090213
        ' soll das Labor lohnkosten in eine Spalte führen oder auch in eine Auslösespalte
        If CBool(Vorgabe.GetVorgabewert("ZFLohnkostenSichtbar")) = False Then
            ' When the ZFLohnkostenSichtbar setting is false, the labour-cost fields follow the
            ' Auslöse mode. Otherwise they are always enabled.
            LohnkostenAktiviert(blnAusloesen)
        Else
            LohnkostenAktiviert(True)
        End If

        If blnAusloesen Then
            lblLohnAusloese.Text = "Betrag"
        Else
            lblLohnAusloese.Text = "Lohn"
        End If

        Dim blnEingabe As Boolean = Not blnAusloesen

        lblAusloese.Visible = blnAusloesen
        cmbAusloese.Visible = blnAusloesen

        txtVon.Visible = blnEingabe
        txtBis.Visible = blnEingabe
        txtPause.Visible = blnEingabe

        txtStunden.Visible = blnEingabe
        txtMulti.Visible = blnEingabe

        EvrovanLabel4.Visible = blnEingabe
        EvrovanLabel5.Visible = blnEingabe
        EvrovanLabel6.Visible = blnEingabe
        EvrovanLabel7.Visible = blnEingabe
        EvrovanLabel8.Visible = blnEingabe

        ' The day field is hidden in both modes.
        lblTag.Visible = False
        txtTag.Visible = False

        ÜstKat.Visible = blnEingabe
        cmbÜstKat.Visible = blnEingabe

        ' Für Laborlohnkosten werden die Auslöseelemente benötigt

        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Builds the right-click menu each time it opens. It offers a new entry, single-time view, a
    ''' switch to the other booking mode and a submenu that toggles each optional input field.
    ''' </summary>
    Private Sub PopUpBuchen()
        Dim menuePopUp As New PopUp(Me)

        menuePopUp.AddItem("Neue Eingabe", "Plus", AddressOf PopupNeuAnlegen)

        menuePopUp.AddItem("Einzelzeit", "DailyView", AddressOf Einzelzeit)
        If BuchungMitarbeiter Then
            ' Only the opposite mode is offered, so the menu always shows exactly one mode-switch
            ' entry.
            menuePopUp.AddItem("Kolonnen buchen", "Gruppe", AddressOf Kolonnen)
        Else
            menuePopUp.AddItem("Mitarbeiter buchen", "Benutzer", AddressOf Mitarbeiter)
        End If
        menuePopUp.AddItemSeperator()

        Dim menue1 As New PopUpCoreMenuItem("Eingabefelder ein/ausblenden")

        ' Lohnkosten
        If UtilBool.NZ(Vorgabe.GetVorgabewert("ZFLohnkostenSichtbar") _
                       , True) = True Then
            ' Each toggle reads its stored registry flag when the menu is built. The icon is
            ' chosen from that flag, and clicking calls the matching Aktiviert method with the
            ' flag negated.
            Dim blnLohnkosten As Boolean = GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "FeldAusbLohnkosten", False)
            menue1.AddItem("Lohnkosten", _
                           IIf(blnLohnkosten = True, "HaeckchenOff", "Haeckchen"), _
                           Sub() LohnkostenAktiviert(CType(IIf(blnLohnkosten, False, True), Boolean)))
        End If

        ' Lohnart
        Dim blnLohnart As Boolean = GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "FeldAusbLA", False)
        menue1.AddItem("Lohnart", _
                           IIf(blnLohnart = True, "HaeckchenOff", "Haeckchen"), _
                           Sub() LAAktiviert(CType(IIf(blnLohnart, False, True), Boolean)))

        ' KST
        Dim blnKST As Boolean = GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "FeldAusbKST", False)
        menue1.AddItem("Kostenstelle", _
                           IIf(blnKST = True, "HaeckchenOff", "Haeckchen"), _
                           Sub() KSTAktiviert(CType(IIf(blnKST, False, True), Boolean)))

        ' Multi
        Dim blnMulti As Boolean = GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "FeldAusbMulti", False)
        menue1.AddItem("Multi", _
                           IIf(blnMulti = True, "HaeckchenOff", "Haeckchen"), _
                           Sub() MultiAktiviert(CType(IIf(blnMulti, False, True), Boolean)))

        ' Typen
        Dim blnTyp As Boolean = GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "FeldAusbTyp", False)
        menue1.AddItem("Typen", _
                           IIf(blnTyp = True, "HaeckchenOff", "Haeckchen"), _
                           Sub() TypAktiviert(CType(IIf(blnTyp, False, True), Boolean)))

        ' Bemerkung
        Dim blnBem As Boolean = GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "FeldAusbBem", False)
        menue1.AddItem("Bemerkung", _
                           IIf(blnBem = True, "HaeckchenOff", "Haeckchen"), _
                           Sub() BemerkungAktiviert(CType(IIf(blnBem, False, True), Boolean)))

        ' ÜstKat
        Dim blnÜstKat As Boolean = GetSetting(RegistrySection.ZeiterfassungBlockzeiten1, "FeldAusbUeKat", False)
        menue1.AddItem("ÜstKat", _
                           IIf(blnÜstKat = True, "HaeckchenOff", "Haeckchen"), _
                           Sub() ÜstKatAktiviert(CType(IIf(blnÜstKat, False, True), Boolean)))


        ' The field submenu is attached after all its items are added, and the menu is shown last.
        menuePopUp.AddItemMenue(menue1)


        menuePopUp.Show()

    End Sub

    Private Sub PopupNeuAnlegen()
        Dim blnNextIsCopy As Boolean = False
        ' The second argument is left unassigned and therefore passes False.
        Dim blnNextSingleBooking As Boolean
        neuAnlegen(blnNextIsCopy, blnNextSingleBooking)

    End Sub

    Private Sub Einzelzeit()
        Try
            ' The cursor is reset in Finally. Exceptions from Einzelzeit are swallowed without a
            ' message.
            Cursor.Current = Cursors.AppStarting
            Call frmParent.Einzelzeit()

        Catch ex As Exception
        Finally
            Cursor.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Crew mode must be set before the combo is reloaded, because the booking code reads
    ''' BuchungMitarbeiter to decide which combo holds the selection.
    ''' </summary>
    Public Sub Kolonnen()
        BuchungMitarbeiter = False
        LoadKolonneCmb()
    End Sub

    Public Sub Mitarbeiter()
        BuchungMitarbeiter = True
        LoadMitarbeiterCmb()
    End Sub


    ''' <summary>
    ''' Write-only: the stored main form supplies LizenzAnz for the licence check during booking.
    ''' </summary>
    Public WriteOnly Property ZeitErfMain As ZeitErfMain
        Set(value As ZeitErfMain)
            m_ZeitErfMain = value
        End Set
    End Property

    ''' <summary>
    ''' A right click on either the form or the time-entry group box opens the same popup menu.
    ''' </summary>
    Private Sub ZeitErfBlockzeitEingabe_MouseDown(sender As Object, e As MouseEventArgs) Handles GBZeitEingabe.MouseDown, MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            PopUpBuchen()

        End If
    End Sub

    ''' <summary>
    ''' Does the same as the menu's "Neue Eingabe" and the new-entry button, with no copy and the
    ''' single-booking flag at its default of False.
    ''' </summary>
    Public Sub F2Pressed()
        Dim blnNextIsCopy As Boolean = False
        Dim blnNextSingleBooking As Boolean
        neuAnlegen(blnNextIsCopy, blnNextSingleBooking)

    End Sub

    Private Sub btnNeuAnlegen_Click(sender As System.Object, e As System.EventArgs) Handles btnNeuAnlegen.Click
        Dim blnNextIsCopy As Boolean = False
        Dim blnNextSingleBooking As Boolean
        neuAnlegen(blnNextIsCopy, blnNextSingleBooking)

    End Sub

    ''' <summary>
    ''' F2 starts a new entry and F3 opens the parent's single-time view; all other keys are ignored
    ''' here.
    ''' </summary>
    Private Sub MyBase_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Check Accelerators.
        If e.KeyCode = Keys.F2 Then
            F2Pressed()
        ElseIf e.KeyCode = Keys.F3 Then
            frmParent.Einzelzeit()
        End If

    End Sub

End Class
