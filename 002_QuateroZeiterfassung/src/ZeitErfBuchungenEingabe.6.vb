' Code-behind for the form that captures a single time booking, whether entered by hand or taken
' from a target list. Changing the employee, wage type or cost center fills the matching
' description fields. A cost-center change also sets blnUrlaubKrankAbfrage, which
' OeffneUrlaubKrankAbfrage reads and clears. That method runs the vacation/sickness dialog and
' applies the answer in a fixed order: SetUrlaubKrank, then setVonBisArbStdByUrlaubKrank, then
' RemoveUrlaubKrank, then the new remark tag. The remaining handlers cover Enter-as-Tab
' navigation, timed double clicks on the combo boxes, the parent's calendar and the holiday remark
' for the chosen date.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein
Imports Quatero.Projektauftrag.Allgemein
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports System.Data.SqlClient

Partial Public Class ZeitErfBuchungenEingabe
    Inherits Basis.Forms.EvrovanForm

    '*****************************************************************************************
    '*  Dieses Formular ist der Eingabesatz der Buchung ob Manuell oder Soll - Liste
    '*****************************************************************************************

#Region "Klassenvariablen"

    'Wird gesetzt zum erkennen ob Neueingabe oder Bearbeitung eines Satzes

    'Als ToolTip

    ' Instanz einzelner Formulare

    'DataTable der Ausloesen für Cache

#End Region

#Region "Events"

    ''' <summary>
    ''' Reads the cost type of the selected cost center and, for types 3 and 4, shows the
    ''' vacation/sickness dialog and applies its answer. Whenever a cost center is set, the method
    ''' ends by clearing blnUrlaubKrankAbfrage, which cmbKST_TextChanged sets again on the next
    ''' change.
    ''' </summary>
    Private Sub OeffneUrlaubKrankAbfrage()

        Dim intKostenartKST As Integer
        Dim blnTageweise As Boolean

        'Notice: This field is also set in cmbKST_TextChanged(sender as object, Text as string) Handles cmbKST.EvrovanJITSelectedTextChanged
        ' If the user enters the KST then this code/way is still active

        If cmbKST.EvrovanJITSelectedText <> "" Then
            'Get Kostenart Kostenstelle
            intKostenartKST = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Kostenart FROM Kostenstellen WHERE KostenStelle = '" & Replace(cmbKST.EvrovanJITSelectedText, "'", "''") & "'"))

            'Wird tageweise gehandelt oder Stundenweise?
            If intKostenartKST = 3 Then
                ' A setting counts as day-based whenever its stored value is anything other than
                ' "0". For cost types other than 3 or 4, blnTageweise keeps its default of False.
                blnTageweise = (Vorgabe.GetVorgabewert("chkUrlaubTageweise") <> "0")
            ElseIf intKostenartKST = 4 Then
                blnTageweise = (Vorgabe.GetVorgabewert("chkKrankTageweise") <> "0")
            End If

            '************************************************************
            'Open ZeitErfBuchenUrlaubKrank
            '************************************************************
            'Nur wenn die Tageweise Verbuchen vorgaben geschaltet sind
            If intKostenartKST = 3 Or intKostenartKST = 4 And objZEBUKKA Is Nothing Then
                'Tarifzeitenformular nicht erzeugen obwohl nötig!!!
                cmbTyp.Enabled = False

                ' The dialog is modal. The field is reset to Nothing once the dialog closes, so
                ' the Nothing check guarding this branch passes again on the next call.
                objZEBUKKA = New ZeitErfBuchenUrlaubKrankKSTAbfrage(intKostenartKST, blnTageweise)
                objZEBUKKA.ShowDialog()
                ' A noResult answer leaves every booking field unchanged; only the type combo box
                ' stays disabled.
                If objZEBUKKA.Result <> ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.noResult Then
                    ' The integer cost type is passed where the kind enum is expected, so the
                    ' enum's underlying values decide whether SetUrlaubKrank takes its Urlaub or
                    ' its Krank branch.
                    SetUrlaubKrank(intKostenartKST, objZEBUKKA.Result)
                End If
                objZEBUKKA = Nothing
            Else
                ' Outside the vacation/sickness case, the type combo box is re-enabled, which
                ' undoes the lock applied when the dialog opens.
                cmbTyp.Enabled = True
            End If

            'Kein Result Set, don't show again cmbKST_TextChanged
            blnUrlaubKrankAbfrage = False
        End If

    End Sub

    ''' <summary>
    ''' Applies the dialog answer, but only when an employee and a date are set. It shows the day
    ''' field, writes the day fraction (1, 0,5 or 0), derives times or hours and appends the remark
    ''' tag. Any earlier tag is removed first, so repeated choices do not stack up in the remark.
    ''' </summary>
    Private Sub SetUrlaubKrank(objUrlaubKrank As ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageArt, _
                                objResult As ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult)

        'If user switch from Tarifzeit to Urlaub:
        ChangeVisibleÜKatTag("Tag")

        ' Stays empty if the kind matches neither Urlaub nor Krank.
        Dim strBemerkungUrlaub As String = ""

        'Urlaub
        If cmbMitarbeiter.EvrovanJITSelectedText IsNot Nothing AndAlso cmbMitarbeiter.EvrovanJITSelectedText.Equals("") = False _
        And cdeDatum.Text <> "" Then

            ' Day-based answers lock start, end and pause. Only the Stunden answer unlocks them
            ' again, so that the user can type the hours.
            stbVon.ReadOnly = True
            stbBis.ReadOnly = True
            stbPause.ReadOnly = True

            'From Urlaub: Set Tag/Stunden
            If objUrlaubKrank = ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageArt.Urlaub Then

                Select Case objResult
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                        strBemerkungUrlaub = "Urlaub (1/1 Url)"
                        txtTag.Text = "1"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm
                        strBemerkungUrlaub = "Urlaub (1/2 Url)"
                        ' The decimal comma in "0,5" follows the German number format used by the
                        ' text box.
                        txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                        strBemerkungUrlaub = "Urlaub (1/2 Url)"
                        txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                        strBemerkungUrlaub = "Urlaub (Std Url)"
                        ' An hourly booking counts zero days; its hours come from the start and
                        ' end times instead.
                        txtTag.Text = "0"
                        stbVon.ReadOnly = False
                        stbBis.ReadOnly = False
                        stbPause.ReadOnly = False
                End Select

            ElseIf objUrlaubKrank = ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageArt.Krank Then
                Select Case objResult
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                        strBemerkungUrlaub = "Krank (1/1 Krk)"
                        txtTag.Text = "1"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm
                        strBemerkungUrlaub = "Krank (1/2 Krk)"
                        txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                        strBemerkungUrlaub = "Krank (1/2 Krk)"
                        txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                        strBemerkungUrlaub = "Krank (Std Krk)"
                        txtTag.Text = "0"
                        stbVon.ReadOnly = False
                        stbBis.ReadOnly = False
                        stbPause.ReadOnly = False
                End Select

            End If 'else do nothing
            ' Fills times or hours from the employee's working-time data. It runs after the
            ' lock/unlock block above because it changes txtStunden.ReadOnly itself.
            setVonBisArbStdByUrlaubKrank(objResult)
            ' All six known tags are stripped before the new one is added. For example, switching
            ' from "Urlaub (1/1 Url)" to "Krank (1/2 Krk)" leaves only the Krank tag in the
            ' remark.
            RemoveUrlaubKrank()

            If txtBemerkung.Text = "" Then
                txtBemerkung.Text = strBemerkungUrlaub
            Else
                ' Existing free text is kept, and the tag is appended after a single space.
                txtBemerkung.Text = txtBemerkung.Text & " " & strBemerkungUrlaub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looks up the cost type again from the database instead of receiving it. If the matching
    ''' setting is day-based, nothing is changed. Otherwise it either writes start and end times,
    ''' for which SetArbeitszeit then computes the hours, or writes txtStunden directly when the
    ''' parent works in Arbeitsstunden mode.
    ''' </summary>
    Private Sub setVonBisArbStdByUrlaubKrank(result As ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult)

        'intKostenartKST: Urlaub = 3, Krank = 4
        Dim intKostenartKST As Integer = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Kostenart FROM Kostenstellen WHERE KostenStelle = '" & Replace(cmbKST.EvrovanJITSelectedText, "'", "''") & "'"))
        'Wird tageweise gehandelt oder Stundenweise?
        Dim blnTageweise As Boolean
        If intKostenartKST = 3 Then
            blnTageweise = (Vorgabe.GetVorgabewert("chkUrlaubTageweise") <> "0")
        ElseIf intKostenartKST = 4 Then
            blnTageweise = (Vorgabe.GetVorgabewert("chkKrankTageweise") <> "0")
        End If

        ' Wenn Tageweise abgerechnet dann nichts setzen
        If blnTageweise = False Then
            ' This value serves as the hour count of a full day; a half day uses half of it.
            ' Example: value 8 and start 07:30 give an end of 15:30 for a whole day and 11:30 for
            ' the morning half.
            Dim dblUrlKrkStd As Double = ZeitErfAllgemein.GetAvgWochenAZ(cmbMitarbeiter.EvrovanJITSelectedText)
            'Wenn nicht Stundenweise abgerechnet dann sperren
            txtStunden.ReadOnly = True
            'Wenn nicht mit Stunden gerechnet dann von und bis ausfüllen
            If Not (frmParent.KonfStundenberechung = ZeitErfBuchungsTypen.Arbeitsstunden) Then
                Select Case result
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                        Dim dtmBeginnAZ As DateTime = ZeitErfAllgemein.BeginnArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, cdeDatum.Text)
                        stbVon.Text = dtmBeginnAZ.ToShortTimeString
                        stbBis.Text = dtmBeginnAZ.AddHours(dblUrlKrkStd).ToShortTimeString
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm
                        Dim dtmBeginnAZ As DateTime = ZeitErfAllgemein.BeginnArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, cdeDatum.Text)
                        stbVon.Text = dtmBeginnAZ.ToShortTimeString
                        stbBis.Text = dtmBeginnAZ.AddHours(dblUrlKrkStd / 2).ToShortTimeString

                    ' The afternoon half counts backwards from the employee's end of work.
                    ' Example: end 16:00 and value 8 give a start of 12:00.
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                        Dim dtmEndeAZ As DateTime = ZeitErfAllgemein.EndeArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, cdeDatum.Text)
                        'set Bis
                        stbBis.Text = dtmEndeAZ.ToShortTimeString
                        stbVon.Text = dtmEndeAZ.AddHours((dblUrlKrkStd / 2) * -1).ToShortTimeString

                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                        ' Times the user has already typed are kept. A full working day from the
                        ' time model is proposed only when both fields are empty.
                        If stbVon.Text = "" AndAlso stbBis.Text = "" Then
                            stbVon.Text = ZeitErfAllgemein.BeginnArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, cdeDatum.Text).ToShortTimeString
                            stbBis.Text = ZeitErfAllgemein.EndeArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, cdeDatum.Text).ToShortTimeString
                        End If
                        txtStunden.ReadOnly = False
                End Select

                ' Pause is forced to zero so that the span from start to end equals the booked
                ' time.
                stbPause.Text = 0
                stbPause.FormatText()
                stbVon.FormatText()
                stbBis.FormatText()
                ' Recalculates the working time from the start, end and pause just set. The
                ' FormatText calls before it normalize those fields first.
                SetArbeitszeit()

            Else
                Select Case result
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                        txtStunden.Text = dblUrlKrkStd
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm, _
                         ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                        ' Both half-day answers book half the value, for example 4 hours out of 8.
                        txtStunden.Text = dblUrlKrkStd / 2
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                        txtStunden.ReadOnly = False
                End Select
                stbPause.Text = 0
                stbPause.FormatText()
                txtStunden.FormatText()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Removes every occurrence of each of the six tags SetUrlaubKrank can write. Surrounding text
    ''' and any leftover spaces stay as they are.
    ''' </summary>
    Private Sub RemoveUrlaubKrank()
        txtBemerkung.Text = txtBemerkung.Text.Replace("Urlaub (1/1 Url)", "")
        txtBemerkung.Text = txtBemerkung.Text.Replace("Urlaub (1/2 Url)", "")
        txtBemerkung.Text = txtBemerkung.Text.Replace("Urlaub (Std Url)", "")
        txtBemerkung.Text = txtBemerkung.Text.Replace("Krank (1/1 Krk)", "")
        txtBemerkung.Text = txtBemerkung.Text.Replace("Krank (1/2 Krk)", "")
        txtBemerkung.Text = txtBemerkung.Text.Replace("Krank (Std Krk)", "")
    End Sub

    ''' <summary>
    ''' Switches between the overtime-category pair and the day pair of controls. The comparison
    ''' ignores case, and any other string changes nothing.
    ''' </summary>
    Private Sub ChangeVisibleÜKatTag(strVisible As String)
        If strVisible.ToLower = "ükat" Then
            Me.ÜstKat.Visible = True
            Me.cmbÜstKat.Visible = True
            Me.lblTag.Visible = False
            Me.txtTag.Visible = False
        ElseIf strVisible.ToLower = "tag" Then
            Me.ÜstKat.Visible = False
            Me.cmbÜstKat.Visible = False
            Me.lblTag.Visible = True
            Me.txtTag.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A positive wheel delta moves the date one day forward; every other delta, zero included,
    ''' moves it one day back. UtilDate.NZ converts the current text before the day is added.
    ''' </summary>
    Private Sub cdeDatum_MouseWheel(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cdeDatum.MouseWheel

        If e.Delta > 0 Then
            Me.cdeDatum.Text = UtilDate.NZ(Me.cdeDatum.Text).AddDays(1)
        Else
            Me.cdeDatum.Text = UtilDate.NZ(Me.cdeDatum.Text).AddDays(-1)
        End If
    End Sub

    Private Sub cmbProj_DoubleClick(sender As Object, e As EventArgs) Handles cmbProj.DoubleClick
        ProjektSuchen()
    End Sub

    Private Sub cmbMitarbeiter_DoubleClick(sender As Object, e As EventArgs) Handles cmbMitarbeiter.DoubleClick
        MitarbeiterSuchen()
    End Sub

    ''' <summary>
    ''' Refills the wage amount from the cached Ausloese table when an entry is selected or the wage
    ''' field is still empty.
    ''' </summary>
    Private Sub cmbAusloese_TextWurdeGeaendert(sender As Object, e As EventArgs) Handles cmbAusloese.TextWurdeGeaendert

        If cmbAusloese.EvrovanJITSelectedValue IsNot Nothing Or txtLohn.Text.Equals("") Then
            txtLohn.Text = UtilDouble.NZ(GetAusloeseBetrag(cmbAusloese.EvrovanJITSelectedValue))
            ' Reformats the amount after it is written as a raw number.
            txtLohn.FormatText()
        End If

    End Sub

    ''' <summary>
    ''' Searches the cached table row by row. It returns 0 when the cache is not loaded or no row
    ''' matches; if IDs repeat, the first matching row wins.
    ''' </summary>
    Private Function GetAusloeseBetrag(ByVal intAusloeseID As Integer) As Double
        If m_AusloeseDataTable Is Nothing Then
            Return 0
        End If

        For Each dr As DataRow In m_AusloeseDataTable.Rows
            If dr.Item("AusloeseID") = intAusloeseID Then
                Dim dblBetrag As Double = dr.Item("Betrag")
                Return dblBetrag
            End If
        Next
        Return 0
    End Function

    Private Sub txtLohn_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLohn.TextDurchEingabeGeaendert
        ' Typing a wage by hand clears the Ausloese selection, so the amount is no longer tied to
        ' a table entry.
        cmbAusloese.EvrovanJITSelectedValue = Nothing
    End Sub

    ''' <summary>
    ''' Refreshes the employee name and its tooltip. It then resets blnAZSchonGeholt so that
    ''' SetArbeitszeitenFromAZModell fetches data for the new employee. Finally it loads the
    ''' parent's target list when a date is present and narrows the parent's employee filter.
    ''' </summary>
    Private Sub cmbMitarbeiter_TextChanged(ByVal sender As Object, ByVal Text As String) Handles cmbMitarbeiter.EvrovanJITSelectedTextChanged

        If cmbMitarbeiter.EvrovanJITSelectedText IsNot Nothing AndAlso cmbMitarbeiter.EvrovanJITSelectedText.Equals("") = False Then
            Me.txtMKName.Text = UtilString.NZ(ZeitErfAllgemein.GetMitarbeiterName(UtilInt.NZ(cmbMitarbeiter.EvrovanJITSelectedText, -1)), "")
        Else
            Me.txtMKName.Text = ""
        End If
        Me.objTT.SetToolTip(Me.txtMKName, Me.txtMKName.Text)

        blnAZSchonGeholt = False

        SetArbeitszeitenFromAZModell(False)

        Me.cmbMitarbeiter.Focus()

        'Neue Eingabe setzen wenn nicht leer
        Try
            If Not UtilString.IsStringLeer(cdeDatum.Text) Then
                ' Any exception raised here is caught and ignored, so the parent filter below is
                ' still applied.
                frmParent.LoadSollist(cmbMitarbeiter.EvrovanJITSelectedText, 4,
                                      getDatum)
            End If

        Catch ex As Exception

        End Try
        If Me.frmParent IsNot Nothing Then
            If cmbMitarbeiter.Text.Equals("") = False Then
                ' The combo text goes through UtilInt.NZ with -1 as the fallback.
                frmParent.MitarbeiterEingrenzen(UtilInt.NZ(cmbMitarbeiter.Text, -1))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as for the employee: the wage type's description and tooltip are refreshed, or
    ''' cleared when no wage type is selected.
    ''' </summary>
    Private Sub cmbLA_TextChanged(ByVal sender As Object, ByVal Text As String) Handles cmbLA.EvrovanJITSelectedTextChanged

        If cmbLA.EvrovanJITSelectedText IsNot Nothing AndAlso cmbLA.EvrovanJITSelectedText.Equals("") = False Then

            Me.txtLABezeichnung.Text = UtilString.NZ(ZeitErfAllgemein.GetLohnartBezeichnung(UtilInt.NZ(cmbLA.EvrovanJITSelectedText, -1)), "")
        Else
            Me.txtLABezeichnung.Text = ""
        End If

        Me.objTT.SetToolTip(Me.txtLABezeichnung, Me.txtLABezeichnung.Text)

        Me.cmbLA.Focus()

    End Sub

    Private Sub cmbKST_TextChanged(ByVal sender As Object, ByVal Text As String) Handles cmbKST.EvrovanJITSelectedTextChanged

        If cmbKST.EvrovanJITSelectedText IsNot Nothing AndAlso cmbKST.EvrovanJITSelectedText.Equals("") = False Then
            Me.txtKSTBezeichnung.Text = UtilString.NZ(ZeitErfAllgemein.GetKSTBezeichnung(UtilString.NZ(cmbKST.EvrovanJITSelectedText, -1)), "")
        Else
            Me.txtKSTBezeichnung.Text = ""
        End If

        Me.objTT.SetToolTip(Me.txtKSTBezeichnung, Me.txtKSTBezeichnung.Text)

        ' Focus returns to the cost center only while a new record is being entered.
        If blnNeueEingabe = True Then
            Me.cmbKST.Focus()
        End If

        ' Arms the vacation/sickness query, which OeffneUrlaubKrankAbfrage runs once for this cost
        ' center before clearing the flag.
        blnUrlaubKrankAbfrage = True

    End Sub

    ''' <summary>
    ''' Schaltet zum nächsten Control weiter falls dieses vorhanden und nicht gesperrt ist
    ''' </summary>
    ''' <param name="intTabIndex">Ausgangsindex</param>
    ''' <remarks>Wird nach dem Eigentlichen Tab Key aufgerufen wenn eine bestimmte Taste (wie [ENTER]) gedrückt wurde</remarks>
    Private Sub CheckNextTab(ByVal intTabIndex As Integer)

        Dim ctlTemp As Control

        ' Only the direct children of grpBox are checked. A focusable control with the wanted
        ' TabIndex receives focus; otherwise the search recurses to the next index. If no control
        ' carries the index, nothing happens.
        For Each ctlTemp In Me.grpBox.Controls
            If ctlTemp.TabIndex = intTabIndex Then

                If ctlTemp.CanFocus Then
                    ctlTemp.Focus()
                    Exit For
                Else
                    Dim intNaechstesTabIndex As Integer = intTabIndex + 1
                    ' Index 19 wraps to 0, so the search keeps cycling through the group box
                    ' instead of running past its end.
                    If intNaechstesTabIndex = 19 Then
                        intNaechstesTabIndex = 0
                    End If


                    CheckNextTab(intNaechstesTabIndex)
                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Pressing Enter in any of the listed controls moves focus to the next focusable control in
    ''' grpBox by TabIndex. All other keys are left alone.
    ''' </summary>
    Private Sub EnterAsTab(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles cmbMitarbeiter.KeyDown, cmbKST.KeyDown, cmbProj.KeyDown, txtBemerkung.KeyDown,
        cdeDatum.KeyDown, stbVon.KeyDown, stbBis.KeyDown, cmbTyp.KeyDown, txtLohn.KeyDown,
        txtStunden.KeyDown, stbPause.KeyDown, cmbLA.KeyDown, txtTag.KeyDown, cmbÜstKat.KeyDown,
        cmbAusloese.KeyDown, txtMulti.KeyDown, cmbKolonnen.KeyDown

        If e.KeyCode = Keys.Enter Then

            Dim Ctrl As Control = CType(sender, Control)
            Dim intNaechstTabIndex As Integer = Ctrl.TabIndex + 1

            Me.CheckNextTab(intNaechstTabIndex)
        End If
    End Sub

    Private Sub cmbProj_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbProj.KeyUp

    End Sub

    ''' <summary>
    ''' Texts of up to four characters are formatted once before the commas are stripped, and every
    ''' text is formatted again afterwards.
    ''' </summary>
    Private Sub FormatMitKomma(objTxtBox As Controls.EvrovanTextBox)

        If objTxtBox.Text.Length <= 4 Then
            objTxtBox.FormatText()
        End If

        objTxtBox.Text = objTxtBox.Text.Replace(",", "")

        objTxtBox.FormatText()
    End Sub

    Private Sub stbVon_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles stbVon.Leave, stbBis.Leave

    End Sub

#End Region

    ''' <summary>
    ''' Time of the previous click on each combo box, compared against the system double-click time
    ''' to detect a double click.
    ''' </summary>
    Private Property cmbProjClick As DateTime
    Private Property cmbMitarbeiterClick As DateTime
    ''' <summary>
    ''' Bound to Click rather than DoubleClick, so a second left click within the double-click time
    ''' still opens the search when the selection changed in between. The timestamp is updated on
    ''' every click, including non-left ones.
    ''' </summary>
    Private Sub cmbProj_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbProj.Click
        If e.Button = MouseButtons.Left Then
            'Logiker ermitteln, welcher vom Eingabe-Prinzip her nicht ganz so simpel ist.
            'Es soll ein Doppelklick auch dann erfolgen, wenn das cmb während des doppelklicks zufällig den 
            'SelectedIndex gewechselt hat. Andererseits soll sich ein Einzelklick nicht so anfühlen, als sei es ein DoppelKlick.
            If (DateTime.Now - cmbProjClick).TotalMilliseconds <= DblClickTime.TotalMilliseconds Then
                ProjektSuchen()
            End If
        End If
        cmbProjClick = DateTime.Now
    End Sub

    Private Sub cmbMitarbeiter_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbMitarbeiter.Click
        If e.Button = MouseButtons.Left Then
            'Logiker ermitteln, welcher vom Eingabe-Prinzip her nicht ganz so simpel ist.
            'Es soll ein Doppelklick auch dann erfolgen, wenn das cmb während des doppelklicks zufällig den 
            'SelectedIndex gewechselt hat. Andererseits soll sich ein Einzelklick nicht so anfühlen, als sei es ein DoppelKlick.
            If (DateTime.Now - cmbMitarbeiterClick).TotalMilliseconds <= DblClickTime.TotalMilliseconds Then
                MitarbeiterSuchen()
            End If
        End If
        cmbMitarbeiterClick = DateTime.Now
    End Sub

#Region "Kalender"

    ''' <summary>
    ''' Toggles the parent's calendar, which is attached to the date field when opened.
    ''' </summary>
    Private Sub EvrovanButton1_Click(sender As Object, e As EventArgs) Handles EvrovanButton1.Click
        If frmParent.isKalenderOpen Then
            frmParent.CloseKalender()
        Else
            frmParent.ShowKalender(cdeDatum)
        End If
    End Sub

    Public Sub SetDateFromKalender(dat As Date)
        ' Only the date part is written, dropping any time of day.
        cdeDatum.Text = dat.Date
        cdeDatum.Focus()
    End Sub

    Private Sub ZeitErfBuchungenEingabe_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ' On leaving the form, the selected employee is handed to the main form only if it exists
        ' as a personnel address.
        If Adresse.Exists(cmbMitarbeiter.EvrovanJITSelectedValue, AdrGruppe.Personal) Then
            m_ZeitErfMain.PersonalNr = cmbMitarbeiter.EvrovanJITSelectedValue
        End If
    End Sub

#End Region

    Private Sub cmbMitarbeiter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMitarbeiter.SelectedIndexChanged
        ' Keeps the parent's current employee in step with every selection change.
        frmParent.intAktMitarbeiterID = cmbMitarbeiter.EvrovanJITSelectedText
    End Sub

    ''' <summary>
    ''' Turns on the non-public DoubleBuffered property through reflection. It does nothing in a
    ''' terminal server session.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(ByVal c As Control)
        If SystemInformation.TerminalServerSession Then
            Return
        End If

        Dim aProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        aProp.SetValue(c, True, Nothing)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED so the window and its child controls are painted together,
            ' which reduces flicker when many fields change at once.
            cp.ExStyle = cp.ExStyle Or &H2000000   ' WS_EX_COMPOSITED 
            Return cp
        End Get
    End Property

    Private Sub cdeDatum_TextChanged(sender As Object, e As EventArgs) Handles cdeDatum.TextChanged
        Dim dat = UtilDate.NZ(cdeDatum.Text)
        ' Builds a new holiday calendar only when none exists or the year of the date changes;
        ' staying within the same year reuses it.
        If objFeiertage Is Nothing OrElse Not objFeiertage.dtmNeujahr.Year = dat.Year Then
            objFeiertage = New Feiertag(dat)
        End If
        ' Every date change replaces the whole remark with the holiday text for that date.
        txtBemerkung.Text = objFeiertage.GetFeiertagString(dat)
    End Sub

End Class
