' Holds the hand-written event logic of the block time entry form: lookups, navigation, date
' helpers and the vacation/sick-leave flow. Leaving the cost centre combo reads its Kostenart from
' the database. For Kostenart 3 or 4 a modal dialog asks for the kind of absence, and
' SetUrlaubKrank then fills day share, times or hours and the remark. Combo text changes refresh
' the description boxes and tooltips and set flags such as blnUrlaubKrankAbfrage and
' blnAZSchonGeholt. Enter moves focus by TabIndex inside GBZeitEingabe, and the two buttons toggle
' the parent form's calendar for the from and to dates.
Imports Quatero.Basis.Forms
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Configuration
Imports Quatero.Controls
Imports System.Reflection
Imports System.ComponentModel
Imports Quatero.Adressen.Allgemein

Partial Public Class ZeitErfBlockzeitEingabe
    Inherits EvrovanForm

#Region "Eigene Funktionen/Sub's"
    ''' <summary>
    ''' Returns True for blank input (after trimming) or when a row's txtTextColumn value equals the
    ''' text. On a match it also pushes that value into the optional combo. Any exception while
    ''' reading rows, such as an unknown column name, yields False rather than propagating.
    ''' </summary>
    Private Function CheckifTextinDG(ByVal txtText As String, ByVal txtTextColumn As String, ByVal dtDatatable As DataTable, Optional ByRef objCmb As Controls.EvrovanComboBoxJustInTime = Nothing) As Boolean
        Try
            txtText = txtText.Trim
            If txtText = "" Then
                Return True
            Else
                ' Linear scan that stops at the first matching row, so with duplicate values only
                ' the first one is written to the combo.
                For Each dr As DataRow In dtDatatable.Rows
                    If dr(txtTextColumn) = txtText Then
                        If Not IsNothing(objCmb) Then
                            objCmb.EvrovanJITSelectedText = dr(txtTextColumn)
                        End If
                        Return True
                    End If
                Next
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the ProjektArt of the first row in m_ProjektDataTable whose ProjektNr equals the
    ''' argument, or an empty string when no row matches.
    ''' </summary>
    Private Function GetProjArtByProjNr(ByVal ProjNr As String) As String
        For Each dr As DataRow In m_ProjektDataTable.Rows
            If dr.Item("ProjektNr") = ProjNr Then
                Return dr.Item("ProjektArt")
            End If
        Next
        Return ""
    End Function


    Private Sub cmbLA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLA.Leave
        BuchenSperrenFreigeben()
    End Sub
    ''' <summary>
    ''' BuchenSperrenFreigeben runs first, then cmbTyp is re-enabled unless the cost centre is
    ''' vacation or sick. For existing records (intSatzID above -1) the handler stops there, so only
    ''' new entries get the times unlocked and the absence dialog.
    ''' </summary>
    Private Sub cmbKST_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKST.Leave
        BuchenSperrenFreigeben()
        'prüft ob Kostenstelle Krank und Urlaub ist
        If Not IsKSTUrlaubOKrank() Then Me.cmbTyp.Enabled = True
        If intSatzID > -1 Then
            Exit Sub
        End If
        'Werte für Abfrage ausgeben um Vorbelegen zu erleichtern
        Me.txtVon.ReadOnly = False
        Me.txtBis.ReadOnly = False
        Me.txtPause.ReadOnly = False
        ' Leave always passes plain EventArgs, so from the event the dialog opens directly. When
        ' the handler is called with KeyEventArgs, only Enter opens it.
        If e.GetType Is GetType(System.Windows.Forms.KeyEventArgs) Then
            Dim objKeyEvent As KeyEventArgs = e
            If objKeyEvent.KeyData = Keys.Enter Then
                OeffneUrlaubKrankAbfrage()
            End If
        Else
            OeffneUrlaubKrankAbfrage()
        End If
    End Sub
    ''' <summary>
    ''' Looks up Kostenart for the selected cost centre, doubling single quotes to keep the SQL
    ''' literal intact. Only Kostenart 3 or 4 counts as vacation or sick; an empty selection returns
    ''' False without querying.
    ''' </summary>
    Private Function IsKSTUrlaubOKrank() As Boolean
        If cmbKST.EvrovanJITSelectedText <> "" Then
            Dim inKSTArt As Integer
            inKSTArt = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Kostenart FROM Kostenstellen WHERE KostenStelle = '" & cmbKST.EvrovanJITSelectedText.Replace("'", "''") & "'"))
            If inKSTArt = 3 Or inKSTArt = 4 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Repeats the Kostenart lookup. Kostenart 3 reads the setting chkUrlaubTageweise and 4 reads
    ''' chkKrankTageweise; any value other than "0" means day-wise entry. The flag is handed to the
    ''' dialog along with the Kostenart.
    ''' </summary>
    Private Sub OeffneUrlaubKrankAbfrage()
        If cmbKST.EvrovanJITSelectedText <> "" Then
            Dim inKSTArt As Integer
            inKSTArt = UtilInt.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT Top 1 Kostenart FROM Kostenstellen WHERE KostenStelle = '" & cmbKST.EvrovanJITSelectedText.Replace("'", "''") & "'"))
            Dim blnTageweise As Boolean
            If inKSTArt = 3 Then
                blnTageweise = Vorgabe.GetVorgabewert("chkUrlaubTageweise") <> "0"
            ElseIf inKSTArt = 4 Then
                blnTageweise = Vorgabe.GetVorgabewert("chkKrankTageweise") <> "0"
            End If
            If inKSTArt = 3 Or inKSTArt = 4 Then
                ' The allowance combo is disabled while a vacation or sick cost centre is chosen
                ' and enabled again for any other one.
                Me.cmbAusloese.Enabled = False
                Dim frmUrlaubKrank As New ZeitErfBuchenUrlaubKrankKSTAbfrage(inKSTArt, blnTageweise)
                frmUrlaubKrank.ShowDialog()
                ' A cancelled dialog (noResult) leaves all fields untouched.
                If frmUrlaubKrank.Result <> ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.noResult Then
                    SetUrlaubKrank(inKSTArt, frmUrlaubKrank.Result)
                End If
            Else
                Me.cmbAusloese.Enabled = True
            End If

            ' Cleared after every non-empty cost centre is handled; cmbKST_TextChanged sets it
            ' back to True whenever the cost centre text changes.
            blnUrlaubKrankAbfrage = False
        End If
    End Sub
    ''' <summary>
    ''' Nothing happens unless both an employee and a from date are present; the Tag field is shown
    ''' in place of the overtime category either way. The times are locked for full and half days
    ''' and stay editable only for hour-based absence. Previous absence markers are stripped from
    ''' the remark before the new one is added, so switching the choice replaces the marker instead
    ''' of stacking it.
    ''' </summary>
    Private Sub SetUrlaubKrank(ByVal objUrlaubKrank As ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageArt, ByVal objResult As ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult)
        ChangeVisibleÜKatTag("Tag")
        Dim strText As String = ""
        If Not IsNothing(cmbMitarbeiter.EvrovanJITSelectedText) AndAlso Not cmbMitarbeiter.EvrovanJITSelectedText.Equals("") And Me.txtDatumVon.Text <> "" Then
            Me.txtVon.ReadOnly = True
            Me.txtBis.ReadOnly = True
            Me.txtPause.ReadOnly = True
            If objUrlaubKrank = ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageArt.Urlaub Then
                Select Case objResult
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                        strText = "Urlaub (1/1 Url)"
                        ' Day share is written with a decimal comma ("1", "0,5", "0"), matching
                        ' the text format the field expects.
                        Me.txtTag.Text = "1"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm
                        strText = "Urlaub (1/2 Url)"
                        Me.txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                        strText = "Urlaub (1/2 Url)"
                        Me.txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                        strText = "Urlaub (Std Url)"
                        Me.txtTag.Text = "0"
                        Me.txtVon.ReadOnly = False
                        Me.txtBis.ReadOnly = False
                        Me.txtPause.ReadOnly = False
                End Select
            ElseIf objUrlaubKrank = ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageArt.Krank Then
                Select Case objResult
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                        strText = "Krank (1/1 Krk)"
                        Me.txtTag.Text = "1"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm
                        strText = "Krank (1/2 Krk)"
                        Me.txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                        strText = "Krank (1/2 Krk)"
                        Me.txtTag.Text = "0,5"
                    Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                        strText = "Krank (Std Krk)"
                        Me.txtTag.Text = "0"
                        Me.txtVon.ReadOnly = False
                        Me.txtBis.ReadOnly = False
                        Me.txtPause.ReadOnly = False
                End Select
            End If
            setVonBisArbStdByUrlaubKrank(objResult)
            RemoveUrlaubKrank()
            ' Example: remark "Urlaub (1/1 Url)" then choosing a half day becomes "" after
            ' RemoveUrlaubKrank, so the field is set to "Urlaub (1/2 Url)" without a leading
            ' space.
            If Me.txtBemerkung.Text = "" Then
                Me.txtBemerkung.Text = strText
            Else
                Me.txtBemerkung.Text += " " & strText
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills times or hours from the employee's working time returned by GetAvgWochenAZ. In
    ''' time-span mode (KonfStundenberechung not Arbeitsstunden), Von and Bis are derived from the
    ''' schedule's start or end and then passed through SetArbeitszeit. Otherwise only the hours
    ''' field is set. Pause is zero in both modes, and the hours field stays locked except for the
    ''' Stunden choice.
    ''' </summary>
    Private Sub setVonBisArbStdByUrlaubKrank(ByVal result As ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult)
        Dim dblArbStd As Double = ZeitErfAllgemein.GetAvgWochenAZ(cmbMitarbeiter.EvrovanJITSelectedText)
        Me.txtStunden.ReadOnly = True
        If frmParent.KonfStundenberechung <> ZeitErfBuchungsTypen.Arbeitsstunden Then
            Select Case result
                Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                    ' Example with 8 hours and a schedule starting at 07:00: a full day gives
                    ' 07:00 to 15:00 and a morning half gives 07:00 to 11:00.
                    Dim dateVon As DateTime = ZeitErfAllgemein.BeginnArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, Me.txtDatumVon.Text)
                    Me.txtVon.Text = dateVon
                    Me.txtBis.Text = dateVon.AddHours(dblArbStd)
                Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm
                    Dim dateVon As DateTime = ZeitErfAllgemein.BeginnArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, Me.txtDatumVon.Text)
                    Me.txtVon.Text = dateVon
                    Me.txtBis.Text = dateVon.AddHours(dblArbStd / 2)
                Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                    ' The afternoon half counts backwards from the schedule end: ending at 16:00
                    ' with 8 hours gives 12:00 to 16:00.
                    Dim dateBis As DateTime = ZeitErfAllgemein.EndeArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, Me.txtDatumVon.Text)
                    Me.txtBis.Text = dateBis
                    Me.txtVon.Text = dateBis.AddHours(dblArbStd / 2 * -1)
                Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                    Me.txtVon.Text = ZeitErfAllgemein.BeginnArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, Me.txtDatumVon.Text)
                    Me.txtBis.Text = ZeitErfAllgemein.EndeArbeitszeitNachAZ(cmbMitarbeiter.EvrovanJITSelectedText, Me.txtDatumVon.Text)
                    Me.txtStunden.ReadOnly = False
            End Select
            Me.txtPause.Text = 0
            Me.txtPause.FormatText()
            Me.txtVon.FormatText()
            Me.txtBis.FormatText()
            SetArbeitszeit()
        Else
            Select Case result
                Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.ganzerTag
                    Me.txtStunden.Text = dblArbStd
                Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberVorm,
                        ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.halberNachm
                    ' In hours mode both halves book half the working time, e.g. 8 hours become 4.
                    Me.txtStunden.Text = dblArbStd / 2
                Case ZeitErfBuchenUrlaubKrankKSTAbfrage.UrlaubKrankKSTAbfrageResult.Stunden
                    Me.txtStunden.ReadOnly = False
            End Select
            Me.txtPause.Text = 0
            Me.txtPause.FormatText()
            Me.txtStunden.FormatText()
        End If

    End Sub

    ''' <summary>
    ''' Removes every marker text that SetUrlaubKrank can write, leaving any other remark text,
    ''' including surrounding spaces, in place.
    ''' </summary>
    Private Sub RemoveUrlaubKrank()
        Me.txtBemerkung.Text = Me.txtBemerkung.Text.Replace("Urlaub (1/1 Url)", "")
        Me.txtBemerkung.Text = Me.txtBemerkung.Text.Replace("Urlaub (1/2 Url)", "")
        Me.txtBemerkung.Text = Me.txtBemerkung.Text.Replace("Urlaub (Std Url)", "")
        Me.txtBemerkung.Text = Me.txtBemerkung.Text.Replace("Krank (1/1 Krk)", "")
        Me.txtBemerkung.Text = Me.txtBemerkung.Text.Replace("Krank (1/2 Krk)", "")
        Me.txtBemerkung.Text = Me.txtBemerkung.Text.Replace("Krank (Std Krk)", "")
    End Sub

    ''' <summary>
    ''' Case-insensitive switch between the overtime category pair and the Tag pair. Any other
    ''' argument leaves the visibility unchanged.
    ''' </summary>
    Private Sub ChangeVisibleÜKatTag(ByVal strVisible As String)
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
    ''' Scrolling up moves the date one day forward and scrolling down one day back.
    ''' </summary>
    Private Sub txtDatumVonBis_MouseWheel(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDatumVon.MouseWheel, txtDatumBis.MouseWheel
        Dim oDateBox As Controls.ctlDatumEingabe = TryCast(Sender, Controls.ctlDatumEingabe)
        If e.Delta > 0 Then
            oDateBox.Text = UtilDate.NZ(oDateBox.Text).AddDays(1)
        Else
            oDateBox.Text = UtilDate.NZ(oDateBox.Text).AddDays(-1)
        End If
    End Sub

    Private Sub cmbProj_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProj.DoubleClick
        ProjektSuchen()
    End Sub
    Private Sub cmbMitarbeiter_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMitarbeiter.DoubleClick
        MitarbeiterSuchen()
    End Sub


    ''' <summary>
    ''' Uses Or, so the wage is also refreshed when the selection is Nothing but the wage box is
    ''' empty. In that case CInt(Nothing) is 0 and the amount of allowance ID 0 is looked up,
    ''' normally giving 0.
    ''' </summary>
    Private Sub cmbAusloese_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAusloese.TextWurdeGeaendert
        If Me.cmbAusloese.EvrovanJITSelectedValue IsNot Nothing Or Me.txtLohn.Text.Equals("") Then
            Me.txtLohn.Text = UtilDouble.NZ(GetAusloeseBetrag(CInt(Me.cmbAusloese.EvrovanJITSelectedValue)))
            Me.txtLohn.FormatText()
        End If
    End Sub

    ''' <summary>
    ''' Returns the Betrag of the first row with the given AusloeseID. It returns 0 when the table
    ''' is not loaded or no row matches.
    ''' </summary>
    Private Function GetAusloeseBetrag(ByVal intAusloeseID As Integer) As Double
        If m_AusloeseDataTable Is Nothing Then Return 0
        For Each dr As DataRow In m_AusloeseDataTable.Rows
            If dr("AusloeseID") = intAusloeseID Then
                Dim dblBetrag As Double = dr("Betrag")
                Return dblBetrag
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Typing a wage by hand drops the allowance selection. A later TextWurdeGeaendert with no
    ''' selection then keeps the non-empty typed wage, because neither condition of that handler
    ''' holds.
    ''' </summary>
    Private Sub txtLohn_TextDurchEingabeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLohn.TextDurchEingabeGeaendert
        Me.cmbAusloese.EvrovanJITSelectedValue = Nothing
    End Sub

    ''' <summary>
    ''' Shows the employee name, parsing the selected text as a number with -1 as fallback. It then
    ''' clears blnAZSchonGeholt before SetArbeitszeitenFromAZModell runs for the new employee.
    ''' </summary>
    Private Sub cmbMitarbeiter_TextChanged(ByVal sender As Object, ByVal Text As String) Handles cmbMitarbeiter.EvrovanJITSelectedTextChanged
        If Me.cmbMitarbeiter.EvrovanJITSelectedText IsNot Nothing AndAlso Not Me.cmbMitarbeiter.EvrovanJITSelectedText.Equals("") Then
            txtMKName.Text = UtilString.NZ(ZeitErfAllgemein.GetMitarbeiterName(UtilInt.NZ(Me.cmbMitarbeiter.EvrovanJITSelectedText, -1)), "")
        Else
            txtMKName.Text = ""
        End If
        objTT.SetToolTip(txtMKName, txtMKName.Text)
        blnAZSchonGeholt = False
        SetArbeitszeitenFromAZModell()
        cmbMitarbeiter.Focus()
        ' Loading the target list needs a from date. Any exception from it is swallowed so that
        ' changing the employee never fails here.
        Try
            If Not UtilString.IsStringLeer(txtDatumVon.Text) Then
                frmParent.LoadSollist(Me.cmbMitarbeiter.EvrovanJITSelectedText, AdrGruppe.Personal, getDatum)
            End If
        Catch ex As Exception
        End Try

        If Not frmParent Is Nothing Then
            If Not Me.cmbMitarbeiter.Text.Equals("") Then
                ' Filters the parent by cmbMitarbeiter.Text, the visible combo text, not by the
                ' selected text used above.
                frmParent.MitarbeiterEingrenzen(UtilInt.NZ(Me.cmbMitarbeiter.Text, -1))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Refreshes the wage type description and its tooltip; an empty selection clears both.
    ''' </summary>
    Private Sub cmbLA_TextChanged(ByVal sender As Object, ByVal Text As String) Handles cmbLA.EvrovanJITSelectedTextChanged
        If Me.cmbLA.EvrovanJITSelectedText IsNot Nothing AndAlso Not Me.cmbLA.EvrovanJITSelectedText.Equals("") Then
            txtLABezeichnung.Text = UtilString.NZ(ZeitErfAllgemein.GetLohnartBezeichnung(UtilInt.NZ(Me.cmbLA.EvrovanJITSelectedText, -1)), "")
        Else
            txtLABezeichnung.Text = ""
        End If
        objTT.SetToolTip(txtLABezeichnung, txtLABezeichnung.Text)


        cmbLA.Focus()

    End Sub

    ''' <summary>
    ''' Refreshes the cost centre description and tooltip. Focus is pulled back to the combo only
    ''' while blnNeueEingabe is set, and blnUrlaubKrankAbfrage is raised on every change.
    ''' </summary>
    Private Sub cmbKST_TextChanged(ByVal sender As Object, ByVal Text As String) Handles cmbKST.EvrovanJITSelectedTextChanged
        If Me.cmbKST.EvrovanJITSelectedText IsNot Nothing AndAlso Not Me.cmbKST.EvrovanJITSelectedText.Equals("") Then
            txtKSTBezeichnung.Text = UtilString.NZ(ZeitErfAllgemein.GetKSTBezeichnung(UtilString.NZ(Me.cmbKST.EvrovanJITSelectedText, -1)), "")
        Else
            txtKSTBezeichnung.Text = ""
        End If
        objTT.SetToolTip(txtKSTBezeichnung, txtKSTBezeichnung.Text)

        If blnNeueEingabe Then
            cmbKST.Focus()
        End If

        blnUrlaubKrankAbfrage = True

    End Sub

    ''' <summary>
    ''' Focuses the control in GBZeitEingabe with the given TabIndex. If it cannot take focus, the
    ''' search recurses with the next index, and index 19 wraps to 0; e.g. an unfocusable control at
    ''' 18 makes the search continue at 0. No recursion happens when no control has that index, so
    ''' focus then stays put. Only direct children of the group box are searched.
    ''' </summary>
    Private Sub CheckNextTab(ByVal intTabIndex As Integer)

        For Each objControl As Control In Me.GBZeitEingabe.Controls
            If objControl.TabIndex = intTabIndex Then
                If objControl.CanFocus Then
                    objControl.Focus()
                    Exit For
                Else
                    Dim intNextTab As Integer = intTabIndex + 1
                    If intNextTab = 19 Then intNextTab = 0
                    CheckNextTab(intNextTab)
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Makes Enter act like Tab for the listed inputs by asking CheckNextTab for the control one
    ''' TabIndex further on.
    ''' </summary>
    Private Sub EnterAsTab(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVon.KeyDown, txtPause.KeyDown,
                    txtBis.KeyDown, txtDatumBis.KeyDown, txtDatumVon.KeyDown, txtStunden.KeyDown, txtLohn.KeyDown, txtMulti.KeyDown, txtBemerkung.KeyDown,
                    cmbTyp.KeyDown, txtTag.KeyDown, cmbÜstKat.KeyDown, cmbMitarbeiter.KeyDown, cmbAusloese.KeyDown, cmbLA.KeyDown, cmbKST.KeyDown, cmbKolonne.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Control-Array durchlaufen und nach passendem TabIndex suchen
            Dim oControl As Control = sender
            Dim intCurrTabindex As Integer = oControl.TabIndex + 1
            CheckNextTab(intCurrTabindex)
        End If
    End Sub

    Private Sub cmbProj_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbProj.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Control-Array durchlaufen und nach passendem TabIndex suchen
            Dim oControl As Control = sender
            Dim intCurrTabindex As Integer = oControl.TabIndex + 1
            CheckNextTab(intCurrTabindex)
        End If


    End Sub
    ''' <summary>
    ''' Text of at most four characters is formatted once before commas are removed. All text is
    ''' then formatted again without commas.
    ''' </summary>
    Private Sub FormatMitKomma(ByVal objTxtBox As Controls.EvrovanTextBox)
        If Not (objTxtBox.Text.Length > 4) Then
            objTxtBox.FormatText()
        End If
        objTxtBox.Text = objTxtBox.Text.Replace(",", "")
        objTxtBox.FormatText()

    End Sub

    Private Sub stbVon_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVon.Leave, txtBis.Leave
    End Sub


    ''' <summary>
    ''' Clicking into an empty from date fills in today's date.
    ''' </summary>
    Private Sub txtDatum_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtDatumVon.MouseClick
        If txtDatumVon.Text = "" Then txtDatumVon.Text = Date.Today.ToString
    End Sub

    ''' <summary>
    ''' Normalises the to date through UtilString.FormatAsDate, with the current time as the
    ''' reference value.
    ''' </summary>
    Private Sub txtDatumBis_Leave(sender As Object, e As System.EventArgs) Handles txtDatumBis.Leave
        txtDatumBis.Text = UtilString.FormatAsDate(txtDatumBis.Text, Date.Now, True, False)
    End Sub
    ''' <summary>
    ''' Detects a double click on Click by comparing the time since the previous click with
    ''' DblClickTime. The timestamp is updated on every click, including non-left ones, so a right
    ''' click resets the pair.
    ''' </summary>
    Private Sub cmbProj_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmbProj.Click
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If (DateTime.Now - Me.cmbProjClick).TotalMilliseconds <= DblClickTime.TotalMilliseconds Then
                ProjektSuchen()
            End If
        End If
        Me.cmbProjClick = DateTime.Now
    End Sub
    Private Sub cmbMitarbeiter_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles cmbMitarbeiter.Click
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If (DateTime.Now - Me.cmbMitarbeiterClick).TotalMilliseconds <= DblClickTime.TotalMilliseconds Then
                MitarbeiterSuchen()
            End If
        End If
        Me.cmbMitarbeiterClick = DateTime.Now
    End Sub

    Private Sub EvrovanButton1_Click(sender As System.Object, e As System.EventArgs) Handles EvrovanButton1.Click

        If frmParent.isKalenderOpen Then
            frmParent.CloseKalender()
        Else
            frmParent.ShowKalender(txtDatumVon)
        End If

    End Sub
    ''' <summary>
    ''' The to date is preset to the from date plus the day offset from the setting
    ''' txtDiffBeiBlockbuchung before the calendar is toggled. The offset defaults to 1, and today
    ''' is used when the from date is empty. Example: offset 4 gives from date plus four days. The
    ''' preset happens even when the click closes the calendar.
    ''' </summary>
    Private Sub EvrovanButton2_Click(sender As System.Object, e As System.EventArgs) Handles EvrovanButton2.Click
        Dim intDiffDayBlockbuchung As Integer = UtilInt.NZ(Vorgabe.GetVorgabewert("txtDiffBeiBlockbuchung", "1"), 1)
        txtDatumBis.Text = UtilDate.NZ(txtDatumVon.Text, Date.Now).AddDays(intDiffDayBlockbuchung)

        If frmParent.isKalenderOpen Then
            frmParent.CloseKalender()
        Else
            frmParent.ShowKalender(txtDatumBis)
        End If
    End Sub
    ''' <summary>
    ''' Public entry for a date picked in the calendar. The time part is dropped and focus moves to
    ''' the field.
    ''' </summary>
    Public Sub SetDateVonFromKalender(ByVal dat As DateTime)
        Me.txtDatumVon.Text = dat.Date
        Me.txtDatumVon.Focus()
    End Sub
    Public Sub SetDateBisFromKalender(ByVal dat As DateTime)
        Me.txtDatumBis.Text = dat.Date
        Me.txtDatumBis.Focus()
    End Sub

    ''' <summary>
    ''' On leaving the form the selected employee is stored in m_ZeitErfMain.PersonalNr, but only if
    ''' an address with that value exists in the Personal group.
    ''' </summary>
    Private Sub ZeitErfBlockzeitEingabe_Leave(sender As Object, e As System.EventArgs) Handles Me.Leave
        If Adressen.Allgemein.Adresse.Exists(Me.cmbMitarbeiter.EvrovanJITSelectedValue, AdrGruppe.Personal) Then
            ' Personalnummer als memvar in globalen Pblock
            m_ZeitErfMain.PersonalNr = Me.cmbMitarbeiter.EvrovanJITSelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Switches on the non-public DoubleBuffered property through reflection, because it cannot be
    ''' set from outside the control. Terminal server sessions are skipped and left unchanged.
    ''' </summary>
    Public Shared Sub SetDoubleBuffered(ByVal c As Control)
        If SystemInformation.TerminalServerSession Then
            Return
        End If

        Dim aProp As PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", BindingFlags.NonPublic Or BindingFlags.Instance)
        aProp.SetValue(c, True, Nothing)
    End Sub
    ''' <summary>
    ''' Adds a fixed flag to the extended window style each time the base CreateParams are requested
    ''' for creating the window handle.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = (cp.ExStyle Or 33554432)
            Return cp
        End Get
    End Property

#End Region


End Class
