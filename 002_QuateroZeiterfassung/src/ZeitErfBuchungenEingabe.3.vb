' Part of the time-booking entry form that turns the input fields into a booking and keeps the
' controls in step with the selected booking type. The booking button handler reads the controls
' and builds date and time strings. It then runs a chain of checks, any of which can end the click
' without saving: overlap, working-time model, licence, crew model, seasonal model, edit
' confirmation and month close. Only after all of them pass does it hand the values to
' ZeitErfBuchen and reset the input via neuAnlegen. The other routines map a grid row's flags to
' combo selections, switch the visible controls for the trigger mode and reload the parent's
' lists.
Option Explicit On
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports Quatero.Zeiterfassung.ZeitErfConnect

Partial Public Class ZeitErfBuchungenEingabe
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private Sub cmdBuchen_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
           Handles cmdBuchen.Click
        ' A failed permission check ends the click before any field is read or the wait cursor is
        ' set.
        If Basis.ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.ArbeitszeitenErfassen, True) = False Then Exit Sub
        Dim StdVon As String = "30.12.1899 16:45"
        Dim StdBis As String = "30.12.1899 08:00"
        ' Unless the parent is configured for working-hours mode, the working time is recalculated
        ' from the form before validation reads the fields.
        If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
            SetArbeitszeit()
        End If

        ' The wait cursor is reset in the Finally block, so it is cleared on every exit path
        ' including Exit Sub and exceptions.
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        Try
            ' Employee mode needs an employee number taken from the combo's selected text; crew
            ' mode needs a crew id from the combo's selected value. Otherwise the matching hint at
            ' the end of the method is shown.
            If BuchungMitarbeiter And UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText, 0) <> 0 Or _
                (Not BuchungMitarbeiter And UtilInt.NZ(cmbKolonnen.EvrovanJITSelectedValue, 0) <> 0) Then
                If cdeDatum.Text <> "" Then
                    If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
                        If Not IsDate(stbVon.Text) And Not IsDate(stbBis.Text) Then
                            ' Index 3 of cmbTyp is the trigger entry, matching SetTyp where flag
                            ' "A" selects index 3.
                            If cmbTyp.SelectedIndex = 3 Then
                                '!!! auch keine Eingabe bei Ausloeser erforderlich !
                            Else
                                Basis.Forms.EvrovanMsgBox.Show("Sie müssen eine Zeitspanne angeben.", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "!!! INFO !!!")
                            End If
                        End If
                    End If
                    Dim strDatumsTeile() As String = (cdeDatum.Text.Split("."c))
                    If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
                        ' Empty time fields are filled with the same defaults as the start values
                        ' and written back into the controls. Later code that reads stbVon/stbBis
                        ' directly, such as the overlap check, therefore sees them.
                        If stbBis.Text = "" Then
                            stbBis.Text = "08:00"
                        End If
                        If stbVon.Text = "" Then
                            stbVon.Text = "16:45"
                        End If

                        Dim strStdBis() As String = stbBis.Text.Split(":"c)
                        Dim strStdVon() As String = stbVon.Text.Split(":"c)
                        ' Only hours and minutes are kept and seconds are fixed at zero; e.g.
                        ' stbBis "17:30" gives the base date followed by " 17:30:00".
                        StdBis = "30.12.1899 " & strStdBis(0) & ":" & strStdBis(1) & ":00"
                        StdVon = "30.12.1899 " & strStdVon(0) & ":" & strStdVon(1) & ":00"
                    End If

                    ' Rebuilds the booking date at midnight from the three date parts, e.g.
                    ' "dd.mm.yyyy" becomes "dd.mm.yyyy 00:00:00". This string is later cast to
                    ' Date for the licence, month-close and working-time lookups.
                    Dim strDo As String = strDatumsTeile(0) & "." & strDatumsTeile(1) & "." & strDatumsTeile(2) & " 00:00:00"

                    Dim intSID As Integer = intSatzID
                    Dim strDatum As String = strDo
                    Dim dtStdVon1 As String = StdVon
                    Dim dtStdBis1 As String = StdBis
                    ' The employee number is read from the combo's selected text, not its value,
                    ' unlike the crew id on the next line.
                    Dim intMitarbeiter As Integer = UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText)
                    Dim intKolonneID As Integer = UtilInt.NZ(cmbKolonnen.EvrovanJITSelectedValue)
                    Dim dblStunden As Double = UtilDouble.NZ(Me.txtStunden.Text)
                    Dim dblAusloesebetrag As Double = UtilDouble.NZ(Me.txtLohn.Text)
                    ' The wage type is parsed from the combo's visible text.
                    Dim intLA As Integer = UtilInt.NZ(CType(cmbLA.Text, Object))
                    Dim dblPause As Double = UtilDouble.NZ(stbPause.Text)
                    Dim dblFaktor As Double = UtilDouble.NZ(txtMulti.Text, 0)
                    Dim strBemerkung As String = txtBemerkung.Text
                    Dim intArbeitszeitModell As Integer

                    If BuchungMitarbeiter Then
                        intArbeitszeitModell = getArbeitszeitmodell(UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText), CType(strDatum, Date))
                    End If

                    '*** Projekt Auswahl / Zuoprdnung
                    Dim strProjekttyp As String = ""
                    Dim strProjekt As String = ""

                    ' Equipment bookings take the project text verbatim with project type "W".
                    ' Otherwise the typed project is checked against m_ProjektDataTable first, and
                    ' the type is looked up by project number only when a number is present.
                    If Me.frmParent.AusstattungBuchen = True Then
                        strProjekttyp = "W"
                        strProjekt = UtilString.NZ(cmbProj.Text)
                    Else
                        CheckifTextinDG(cmbProj.EvrovanJITSelectedText, "ProjektNr", m_ProjektDataTable, cmbProj)

                        If Not IsNothing(cmbProj.EvrovanJITSelectedText) AndAlso cmbProj.Text.Trim <> "" Then
                            strProjekt = UtilString.NZ(cmbProj.EvrovanJITSelectedText)
                            If strProjekt <> "" Then
                                strProjekttyp = UtilString.NZ(GetProjArtByProjNr(cmbProj.EvrovanJITSelectedText))
                            End If
                        End If
                    End If
                    Dim strKST As String = UtilString.NZ(cmbKST.Text)
                    Dim intTyp As Integer = UtilInt.NZ(cmbTyp.SelectedIndex)
                    Dim intÜstKat As Integer = UtilInt.NZ(cmbÜstKat.SelectedIndex)
                    Dim dblTag As Double = UtilDouble.NZ(txtTag.Text, 0)
                    ' Defaults to -1 when no trigger is selected.
                    Dim intauslöserID As Integer = UtilInt.NZ(cmbAusloese.EvrovanJITSelectedValue, -1)

                    ' bei Satzänderung prüfung nicht durchführen
                    If Not intTyp = 3 And intSatzID = -1 Then
                        ' The overlap check runs only when the setting equals "-1", which is also
                        ' its default when unset.
                        If Vorgabe.GetVorgabewert("chkZeitüberschneidungNichtZulassen", "-1").Equals("-1") Then
                            Dim MitarbZeitueberschneidung As DataTable

                            ' The lookup uses the raw text of the date and time fields. One hit
                            ' produces a single-range message; several hits are listed one per
                            ' line. Either way the click ends without booking.
                            MitarbZeitueberschneidung = ZeitErfAllgemein.Zeitueberschneidung(intMitarbeiter, CType(Me.cdeDatum.Text, Date), Me.stbVon.Text, Me.stbBis.Text)
                            If MitarbZeitueberschneidung IsNot Nothing Then
                                If MitarbZeitueberschneidung.Rows.Count = 1 Then
                                    Dim dtZAVon As Date = UtilDate.NZ(MitarbZeitueberschneidung.Rows(0).Item(0))
                                    Dim dtZABis As Date = UtilDate.NZ(MitarbZeitueberschneidung.Rows(0).Item(1))
                                    MessageBox.Show("Die folgende Zeit kann nicht gebucht werden:" & vbNewLine & vbNewLine _
                                                    & "Von: " & Me.stbVon.Text & " Uhr     Bis: " & Me.stbBis.Text _
                                                    & vbNewLine & vbNewLine & "Sie überschneidet sich mit folgender bereits gebuchter Zeit:" _
                                                    & vbNewLine & vbNewLine & "Von: " & dtZAVon.ToString("HH:mm") & " Uhr     Bis: " & dtZABis.ToString("HH:mm") _
                                                    , "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                ElseIf MitarbZeitueberschneidung.Rows.Count > 1 Then
                                    Dim strZeiten As String = ""
                                    For Each Row As DataRow In MitarbZeitueberschneidung.Rows
                                        strZeiten = strZeiten & vbNewLine & "Von: " & UtilDate.Convert(Row.Item(0)).ToString("HH:mm") & "Uhr      Bis: " & UtilDate.Convert(Row.Item(1)).ToString("HH:mm")
                                    Next
                                    MessageBox.Show("Die folgende Zeit kann nicht gebucht werden:" & vbNewLine & vbNewLine _
                                                   & "Von: " & Me.stbVon.Text & " Uhr       Bis: " & Me.stbBis.Text & vbNewLine _
                                                   & vbNewLine & "Sie überschneidet sich mit folgenden bereits gebuchten Zeiten:" & vbNewLine & strZeiten _
                                                   , "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                    ' Runs after the overlap check but before the target list and licence check.
                    If BuchungMitarbeiter = True And intArbeitszeitModell = -99 Then Exit Sub ' bei AZ-Problemen abbrechen
                    ' Collects every employee the booking will affect: the single employee, or all
                    ' members of the selected crew read through the table adapter.
                    Dim lstZielmitarbeiter As New List(Of Integer)

                    If BuchungMitarbeiter Then
                        lstZielmitarbeiter.Add(intMitarbeiter)
                    Else
                        Dim Kolonnenadp As New DataSets.ZF_KolonnenTableAdapters.Kolonnen_ZusammenstellungTableAdapter
                        For Each kolonnenRow As ZF_Kolonnen.Kolonnen_ZusammenstellungRow In Kolonnenadp.GetDataByKolonneID(intKolonneID)
                            lstZielmitarbeiter.Add(kolonnenRow.FID_AdressNr)
                        Next
                    End If

                    ' Prüfen Lizenzbedingung 
                    If Not Zeiterfassung.Pruefen_AnzahlMitarbeiter(lstZielmitarbeiter, CType(strDo, DateTime), m_ZeitErfMain.LizenzAnz) Then
                        Basis.Forms.EvrovanMsgBox.Show("Mehr Mitarbeiter als die Lizenz erlaubt!", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "Lizenzüberschreitung")
                        Return
                    End If

                    If Not BuchungMitarbeiter Then
                        ' Crew bookings are stopped unless all members share a working-time model,
                        ' but only when this setting is enabled; it defaults to false.
                        If CBool(Vorgabe.GetVorgabewert("chkKolonneNurBeiSelbenAZModellBuchen", Boolean.FalseString)) Then
                            If Not IsAzGleichKolonne() Then Exit Sub
                        End If
                    End If

                    ' Prüfen, ob Buchen im Saison-Arbeitszeitmodell
                    If BuchungMitarbeiter Then
                        Dim zeBuchen As New ZeitErfBuchenClass
                        ' Date.MinValue is passed as the third argument to the seasonal-model
                        ' check; a False result ends the click silently.
                        If Not zeBuchen.BuchungsZeitInSaisonAZ(intMitarbeiter, CType(strDatum, Date), Date.MinValue) Then
                            Exit Sub
                        End If
                    End If

                    ' ÄNDERUNG EINES DATENSATZES BEI AUSLÖSERMELDUNG
                    If intTyp = 3 Then
                        ' If a trigger record with the current SatzID already exists, this is an
                        ' edit. Choosing not to save ends the click.
                        If SqlConnector.DCount("ID", "ZF_Personal_Ausloese", "ID = " & intSatzID) > 0 Then
                            If Basis.Forms.EvrovanMsgBox.Show("Sie möchten einen bereits bestehenden Datensatz ändern." & _
                                                           "Die Eingabedaten dieser Änderung werden keiner weiteren Prüfung unterzogen.", _
                                                           Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, _
                                                           "Speichern", "Nicht speichern", "Hinweis") = Basis.Forms.EvrovanMsgBoxResult.EvrovanCancel Then
                                Exit Sub
                            End If
                        End If
                    Else
                        ' ÄNDERUNG EINES DATENSATZES BEI NORMALER MELDUNG
                        If SqlConnector.DCount("SatzID", "ZF_Personal_Zeiten", "SatzID = " & intSatzID) > 0 Then
                            If Basis.Forms.EvrovanMsgBox.Show("Sie möchten einen bereits bestehenden Datensatz ändern." & vbNewLine & _
                                                           "Die Eingabedaten dieser Änderung werden keiner weiteren Prüfung " & _
                                                           "(Zeitüberschneidung, automatische Überstunden ermitteln) unterzogen." & vbNewLine & _
                                                           "Diese Prüfungen werden nur bei der Eingabe von neuen Datensätzen durchgeführt", _
                                                           Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, _
                                                           "Speichern", "Nicht speichern", "Hinweis") = Basis.Forms.EvrovanMsgBoxResult.EvrovanCancel Then
                                Exit Sub
                            End If
                        End If
                    End If
                    If Me.frmParent.AusstattungBuchen = True Then
                        ' Equipment bookings are forced to type 4 only after the type-3 edit
                        ' branch, which therefore still uses the user's selection.
                        intTyp = 4
                    End If

                    '***************************************
                    ' falls monatsabschluss durchgeführt wurde nicht buchen 
                    If Basis.Datentypen.UtilBool.Convert(Basis.Vorgaben.Vorgabe.GetVorgabewert("ZFBearbNMonatsabsch", True.ToString)) Then
                        ' When month-close protection is on (default true), any closing record for
                        ' this employee and the booking month blocks the booking.
                        Dim Monatsanz As Integer = Basis.Datentypen.UtilInt.NZ(ZeitErfConnect.SqlConnector.DCount("ID", "ZeitErf_Monatsabschluß", "AdrNr = " & intMitarbeiter & " AND Monat = '" & EvrovanCalendar.GetDatumsStringMonat(CType(strDo, Date)) & "'"), 0)
                        If Monatsanz > 0 Then
                            Basis.Forms.EvrovanMsgBox.Show("Der Buchungssatz kann nicht geändert werden, da bereits ein Monatsabschluss für diesen Mitarbeiter und diesen Monat durchgefuhrt wurde", Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly + Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation, "", "", "ZeiterfBuchungenEingabe", "MonatsabschlVorha", "Monat abgeschlossen")
                            Exit Sub
                        End If
                    End If

                    ' The constant 4 and the form-level dtStdVon/dtstdBis fields are passed
                    ' alongside the local string times. The form itself and the equipment numbers
                    ' are handed over as well.
                    Dim objBuchen As New ZeitErfBuchen(intSatzID, strProjekttyp, strProjekt, intMitarbeiter, 4, strDatum, dtStdVon1, _
                                                                                        dtStdBis1, dblPause, dblStunden, dblAusloesebetrag, intLA, strKST, _
                                                                                        dblFaktor, CType(intTyp, ZeitErfSonderTypen), strBemerkung, intÜstKat, dblTag, intauslöserID, _
                                                                                        dtStdVon, dtstdBis, Me, intAusstattungNummer, intAusstattungAdrNummer)

                    objBuchen.blnNachrichtAnz = True
                    ' Employee bookings go through Buchen; crew bookings through KolonneBuchen
                    ' with the crew id, each using the parent's configured calculation type.
                    If BuchungMitarbeiter Then
                        objBuchen.Buchen(frmParent.KonfStundenberechung)
                    Else
                        objBuchen.KolonneBuchen(intKolonneID, frmParent.KonfStundenberechung)
                    End If
                    Dim blnSchreiben As Boolean = True
                    If frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden Then

                        ' die aktuelle Arbeitszeit zwischen Save und bearbeiten kann durch andere Nutzer am selben Mitarbeiter geändert worden sein
                        ' deshalb die Arbeitszeit und die geschriebenen Stunden eben vor Anlage des Datensatzes ermitteln
                        Dim dblArbeitszeit As Double = getArbeitszeit(intMitarbeiter, CType(strDo, Date))
                        ' Sums the hours already stored for this employee on the booking day. If
                        ' the day's working time exceeds that sum, e.g. 8 against 6 gives 2 > 0,
                        ' blnSchreiben becomes False. At 8 against 8 the difference is 0 and it
                        ' stays True.
                        Dim dblStdGeschrieben As Double = SqlConnector.DSum("Menge", "ZF_Personal_Zeiten", "Buchungsdatum = CONVERT(datetime,'" & UtilDate.Convert(strDo).Date & "') AND AdrNummer = " & intMitarbeiter)
                        If dblArbeitszeit - dblStdGeschrieben > 0 Then
                            blnSchreiben = False
                        End If

                    End If

                    ' Runs only when every check above passed; its second argument carries the
                    ' working-hours result, which is True outside working-hours mode.
                    Me.neuAnlegen(True, blnSchreiben)

                Else
                    Basis.Forms.EvrovanMsgBox.Show("Sie müssen ein Datum angeben", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "!!! INFO !!!")
                End If
            Else
                If BuchungMitarbeiter Then
                    Quatero.Basis.Forms.EvrovanMsgBox.Show("Es muss ein Mitarbeiter angegeben werden", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "!!! INFO !!!")
                Else
                    Quatero.Basis.Forms.EvrovanMsgBox.Show("Es muss eine Kolonne angegeben werden", Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "!!! INFO !!!")
                End If

            End If
        Catch ex As Exception
            ' Any exception in the booking path is shown as a plain message and the handler ends
            ' normally.
            MsgBox(ex.Message)
        Finally
            System.Windows.Forms.Cursor.Current = Nothing
        End Try
    End Sub

    Private Sub MarkiereGebuchtenSatz(ByVal Satzid As Integer)

    End Sub

    Public Sub refreshafterBuchen(Optional ByVal dtSatzID As DataTable = Nothing)
        ' Reloads the parent's target list for the selected employee with the constant 4 and the
        ' current date, then its booking list.
        frmParent.LoadSollist(UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText), 4, getDatum)
        frmParent.LoadBuchungen(False)
        blnNeueEingabe = True
        If Not dtSatzID Is Nothing Then
            If dtSatzID.Rows.Count > 0 Then
                ' Only the first row's SatzID is used, defaulting to -1 when the value is null.
                MarkiereGebuchtenSatz(UtilInt.NZ(dtSatzID.Rows(0)("SatzID"), -1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags are checked in order ZA, bez, A, so the first true flag wins. No row, or no flag set,
    ''' selects index 0.
    ''' </summary>
    Private Sub SetTyp(Optional ByRef row As DataGridViewRow = Nothing)
        If row Is Nothing Then
            cmbTyp.SelectedIndex = 0
            Exit Sub
        End If

        If UtilBool.NZ(row.Cells("ZA").Value, False) = True Then
            cmbTyp.SelectedIndex = 1
        ElseIf UtilBool.NZ(row.Cells("bez").Value, False) = True Then
            cmbTyp.SelectedIndex = 2
        ElseIf UtilBool.NZ(row.Cells("A").Value, False) = True Then
            cmbTyp.SelectedIndex = 3
        Else
            cmbTyp.SelectedIndex = 0
        End If
    End Sub

    Private Sub SetÜKat(Optional ByRef row As DataGridViewRow = Nothing)
        If row Is Nothing Then
            cmbÜstKat.SelectedIndex = 0
            Exit Sub
        End If

        ' A null category becomes "0", which falls to Case Else and selects index 0; "Ü1" to "Ü6"
        ' map to indexes 1 to 6.
        Select Case UtilString.NZ(row.Cells("ÜKat").Value, 0)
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
    End Sub

    Private Sub AusloeseControls(ByVal blnAusloesen As Boolean)
        ' Lohnkosten
        Dim blnsichtbar As Boolean = Basis.Datentypen.UtilBool.NZ(Vorgabe.GetVorgabewert("ZFLohnkostenSichtbar"), True)
        If Not blnsichtbar Then
            LohnkostenAktiviert(blnAusloesen)
        Else
            LohnkostenAktiviert(True)
        End If

        If blnAusloesen = True Then
            Me.lblLohnAusloese.Text = "Betrag"
        Else
            Me.lblLohnAusloese.Text = "Lohn"
        End If

        ' Trigger fields and time fields are mutually exclusive: the trigger combo shows only in
        ' trigger mode, and start, end, break, hours, factor and category show only outside it.
        Dim blnZeitAktiviert As Boolean = Not blnAusloesen
        ' die selben Controls wie Zeiten wenn kein Ausloeser
        lblAusloese.Visible = blnAusloesen
        Me.cmbAusloese.Visible = blnAusloesen
        Me.stbVon.Visible = blnZeitAktiviert
        Me.stbBis.Visible = blnZeitAktiviert
        Me.stbPause.Visible = blnZeitAktiviert
        Me.txtStunden.Visible = blnZeitAktiviert
        Me.txtMulti.Visible = blnZeitAktiviert
        Me.EvrovanLabel4.Visible = blnZeitAktiviert
        Me.EvrovanLabel5.Visible = blnZeitAktiviert
        Me.EvrovanLabel6.Visible = blnZeitAktiviert
        Me.EvrovanLabel7.Visible = blnZeitAktiviert
        Me.EvrovanLabel8.Visible = blnZeitAktiviert
        ' The day field and its label are hidden in both modes.
        lblTag.Visible = False
        txtTag.Visible = False
        Me.ÜstKat.Visible = blnZeitAktiviert
        Me.cmbÜstKat.Visible = blnZeitAktiviert
        ' Lets pending messages run so the visibility changes are processed before the caller
        ' continues.
        Application.DoEvents()
    End Sub

End Class
