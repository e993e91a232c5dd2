''' <summary>
''' Lets the user choose one of four document searches (all documents, Debitoren, Kreditoren,
''' EvrovanWord) and passes the entered criteria to an EloRemote search. Picking an option enables
''' the text boxes that search uses and, for Debitoren and Kreditoren, fills cboAuswahl with
''' document types. Clicking Suchen runs the check function of the checked option. That function
''' validates the input, maps the boxes onto the matching EloRemote method and closes the form only
''' when the search returns True. Loading preselects EvrovanWord and prefills the boxes from the
''' strPNr…strArt variables.
''' </summary>
Public Class frmBelegSuchen

    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The licence key is set before InitializeComponent, so it is already in place when the
        ' designer code creates the form's controls.
        PureComponents.EntrySet.Extenders.Licensing.RunTimeLicenseKey = "XXXX-XXXX-XXXX-XXXX-XXXX-XXXX-XXXX-XXXX"
        InitializeComponent()
    End Sub

    Private Sub BelegSuchen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting Checked raises optEvrovanWord_CheckedChanged, which applies the same field
        ' states and moves focus to txtKdNr.
        optEvrovanWord.Checked = True
        ' CheckedChanged fires only when the value changes, so this direct call applies the
        ' EvrovanWord field states even when the option was already checked.
        Call fktSetVisFields_EvrovanWord()

        ' The boxes are filled from the shared variables strPNr, strKzBez and so on; the form
        ' itself never writes those variables back.
        txtPNr.Text = strPNr
        txtKzBez.Text = strKzBez
        txtBez.Text = strBez
        txtKdNr.Text = strKdNr
        txtKdRefNr.Text = strKdRefNr

        ' The combo starts empty; it gets its items only when Debitoren or Kreditoren is chosen.
        cboAuswahl.Text = ""

        txtNummer.Text = strNummer
        txtBelNr.Text = strBelNr
        txtArt.Text = strArt

    End Sub

    Private Sub frmBelegSuchen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Brings the form to the foreground and gives it focus once it is first displayed.
        Activate()

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the option being unchecked and for the one being checked; the
    ''' If lets only the newly selected option reset fields and focus.
    ''' </summary>
    Private Sub optAlleBelege_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAlleBelege.CheckedChanged

        ' alle Belege
        If optAlleBelege.Checked Then
            Call fktSetVisFields_AlleBelege()
            txtNummer.Focus()
        End If

    End Sub

    Private Sub optDebitoren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDebitoren.CheckedChanged

        'Debitoren ausgewählt
        If optDebitoren.Checked Then
            Call fktSetVisFields_Debitoren()
            txtPNr.Focus()
        End If

    End Sub

    Private Sub optKreditoren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optKreditoren.CheckedChanged

        'Kreditoren ausgewählt
        If optKreditoren.Checked Then
            Call fktSetVisFields_Kreditoren()
            txtPNr.Focus()
        End If

    End Sub

    Private Sub optEvrovanWord_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optEvrovanWord.CheckedChanged

        'EvrovanWord ausgewählt
        If optEvrovanWord.Checked Then
            Call fktSetVisFields_EvrovanWord()
            txtKdNr.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Only txtNummer stays enabled, because fktCheck_AlleBelege reads nothing else; cboAuswahl
    ''' keeps its old text but is disabled.
    ''' </summary>
    Private Sub fktSetVisFields_AlleBelege()

        ' Alle Belege
        txtPNr.Enabled = False
        txtKzBez.Enabled = False
        txtBez.Enabled = False
        txtKdNr.Enabled = False
        txtKdRefNr.Enabled = False

        cboAuswahl.Enabled = False

        txtNummer.Enabled = True

        txtBelNr.Enabled = False
        txtArt.Enabled = False

    End Sub

    Private Sub fktSetVisFields_Debitoren()

        txtPNr.Enabled = True
        txtKzBez.Enabled = True
        txtBez.Enabled = True
        txtKdNr.Enabled = True
        txtKdRefNr.Enabled = True

        cboAuswahl.Enabled = True

        txtNummer.Enabled = True

        txtBelNr.Enabled = False
        txtArt.Enabled = False

        ' Text and items are cleared before refilling, so no entry from the Kreditoren list
        ' remains.
        cboAuswahl.Text = ""

        cboAuswahl.Items.Clear()

        ' These strings must match the Case labels in fktCheck_Debitoren exactly; any other text
        ' reaches Case Else there.
        cboAuswahl.Items.Add("ANGEBOT")
        cboAuswahl.Items.Add("AUFTRAGSBESTÄTIGUNG")
        cboAuswahl.Items.Add("ARBEITSAUFTRAG")
        cboAuswahl.Items.Add("BLANKETT")
        cboAuswahl.Items.Add("GUTSCHRIFT")
        cboAuswahl.Items.Add("LIEFERSCHEIN")
        cboAuswahl.Items.Add("MAHNUNG")
        cboAuswahl.Items.Add("MATERIALBEDARFSLISTE")
        cboAuswahl.Items.Add("RECHNUNG")
        cboAuswahl.Items.Add("KUNDENDIENSTBERICHT")

    End Sub

    Private Sub fktSetVisFields_Kreditoren()

        txtPNr.Enabled = True
        txtKzBez.Enabled = True
        txtBez.Enabled = True
        txtKdNr.Enabled = True
        txtKdRefNr.Enabled = True

        cboAuswahl.Enabled = True

        txtNummer.Enabled = True

        ' Unlike Debitoren, Kreditoren enables txtBelNr, because the RECHNUNG and GUTSCHRIFT
        ' searches pass it on.
        txtBelNr.Enabled = True
        txtArt.Enabled = False

        cboAuswahl.Text = ""

        cboAuswahl.Items.Clear()

        cboAuswahl.Items.Add("BESTELLUNG")
        cboAuswahl.Items.Add("LIEFERSCHEIN")
        cboAuswahl.Items.Add("RECHNUNG")
        cboAuswahl.Items.Add("GUTSCHRIFT")
        cboAuswahl.Items.Add("MAHNUNG")

    End Sub

    ''' <summary>
    ''' Only the customer number and txtArt are enabled, matching the two values
    ''' fktCheck_EvrovanWord reads.
    ''' </summary>
    Private Sub fktSetVisFields_EvrovanWord()

        txtPNr.Enabled = False
        txtKzBez.Enabled = False
        txtBez.Enabled = False
        txtKdNr.Enabled = True
        txtKdRefNr.Enabled = False

        cboAuswahl.Enabled = False

        txtNummer.Enabled = False

        txtBelNr.Enabled = False
        txtArt.Enabled = True

    End Sub

    Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
        Me.Close()
    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click

        ' Any error while dispatching is ignored and the form stays open; each check function also
        ' ignores its own errors.
        On Error Resume Next

        ' alle Belege
        If optAlleBelege.Checked Then
            Call fktCheck_AlleBelege()
        End If

        'Debitoren ausgewählt
        If optDebitoren.Checked Then
            Call fktCheck_Debitoren()
        End If

        'Kreditoren ausgewählt
        If optKreditoren.Checked Then
            Call fktCheck_Kreditoren()
        End If

        'EvrovanWord ausgewählt
        If optEvrovanWord.Checked Then
            Call fktCheck_EvrovanWord()
        End If

    End Sub

    Private Function fktCheck_Kreditoren()

        On Error Resume Next

        Dim lOk As Boolean
        Dim tmpText As String

        ' txtBelNr counts as a criterion here but not in fktCheck_Debitoren; cboAuswahl and txtArt
        ' never count.
        tmpText = txtPNr.Text & txtKzBez.Text & txtBez.Text & txtKdNr.Text & txtKdRefNr.Text & txtNummer.Text & txtBelNr.Text

        If tmpText.Length <= 0 Then
            MsgBox("Es muß wenigsten ein Suchkriterium vorhanden sein.", vbInformation Or vbOKOnly, "!!! ACHTUNG !!!")
            Exit Function
        End If

        ' txtNummer goes to a different argument depending on the type: BESTELLUNG 6th, RECHNUNG
        ' 7th, LIEFERSCHEIN 9th, GUTSCHRIFT 10th. For example, RECHNUNG with number 4711 and
        ' Belegnummer 12 sends 4711 as the 7th argument and 12 as the 8th.
        Dim oEloRemote As New EloRemote

        ' Kreditoren suchen 
        Select Case cboAuswahl.Text

            Case "BESTELLUNG"
                lOk = oEloRemote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, txtNummer.Text, "", "", "", "")
            Case "LIEFERSCHEIN"
                lOk = oEloRemote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", txtNummer.Text, "")
            Case "RECHNUNG"
                lOk = oEloRemote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", txtNummer.Text, txtBelNr.Text, "", "")
            Case "GUTSCHRIFT"
                lOk = oEloRemote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", txtBelNr.Text, "", txtNummer.Text)
            ' MAHNUNG and an empty selection end up here and pass only the five party fields.
            Case Else
                lOk = oEloRemote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "")

        End Select

        ' If Suchen_Kreditor raises an error, On Error Resume Next skips the assignment, so lOk
        ' stays False and the form stays open.
        If lOk Then
            Me.Close()
        End If


    End Function

    Private Function fktCheck_Debitoren()

        On Error Resume Next

        Dim lOk As Boolean
        Dim tmpText As String

        ' The check requires at least one non-empty box, so a single character in any of these six
        ' boxes is enough to run a search.
        tmpText = txtPNr.Text & txtKzBez.Text & txtBez.Text & txtKdNr.Text & txtKdRefNr.Text & txtNummer.Text

        If tmpText.Length <= 0 Then
            MsgBox("Es muß wenigsten ein Suchkriterium vorhanden sein.", vbInformation Or vbOKOnly, "!!! ACHTUNG !!!")
            Exit Function
        End If

        Dim oEloRemote As New EloRemote

        ' Debitoren suchen 
        Select Case cboAuswahl.Text

            ' txtNummer fills argument 6 for ANGEBOT, 7 for AUFTRAGSBESTÄTIGUNG, 8 for BLANKETT, 9
            ' for GUTSCHRIFT, 10 for LIEFERSCHEIN, 12 for MATERIALBEDARFSLISTE and 13 for
            ' RECHNUNG; no case fills argument 11.
            Case "ANGEBOT"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, txtNummer.Text, "", "", "", "", "", "", "")
            Case "AUFTRAGSBESTÄTIGUNG"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", txtNummer.Text, "", "", "", "", "", "")
            Case "ARBEITSAUFTRAG"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", "")
            Case "BLANKETT"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", txtNummer.Text, "", "", "", "", "")
            Case "GUTSCHRIFT"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", txtNummer.Text, "", "", "", "")
            Case "LIEFERSCHEIN"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", txtNummer.Text, "", "", "")
            Case "MAHNUNG"
                ' For MAHNUNG, txtNummer takes the third argument, where the other cases pass
                ' txtBez, so txtBez is not sent.
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtNummer.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", "")
            Case "MATERIALBEDARFSLISTE"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", txtNummer.Text, "")
            Case "RECHNUNG"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", txtNummer.Text)
            Case "KUNDENDIENSTBERICHT"
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", "")
            Case Else
                lOk = oEloRemote.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", "")
        End Select

        ' The form closes only on a True result; False or an error leaves the criteria in place so
        ' they can be edited.
        If lOk Then
            Me.Close()
        End If

    End Function

    Private Function fktCheck_AlleBelege()

        On Error Resume Next

        Dim lOk As Boolean
        Dim oEloRemote As New EloRemote
        Dim sTemp As String

        ' Only txtNummer is used; all other boxes are disabled in this mode and ignored.
        sTemp = txtNummer.Text

        If sTemp.Length <= 0 Then
            MsgBox("Es muß ein Suchkriterium vorhanden sein.", vbInformation Or vbOKOnly, "!!! ACHTUNG !!!")
            Exit Function
        End If

        lOk = oEloRemote.Suchen_AlleBelege(sTemp)

        If lOk Then
            Me.Close()
        End If

    End Function

    Private Function fktCheck_EvrovanWord()

        On Error Resume Next

        Dim lOk As Boolean
        Dim oEloRemote As New EloRemote
        Dim sTempArt As String
        Dim sTempKdNr As String

        sTempArt = txtArt.Text
        sTempKdNr = txtKdNr.Text

        ' The customer number is required, but txtArt may be empty and is passed unchanged.
        If sTempKdNr.Length <= 0 Then
            MsgBox("Es muß ein die Kundennummer vorhanden sein.", vbInformation Or vbOKOnly, "!!! ACHTUNG !!!")
            Exit Function
        End If

        lOk = oEloRemote.Suchen_EvrovanWord(sTempArt, sTempKdNr)

        If lOk Then
            Me.Close()
        End If

    End Function

    ''' <summary>
    ''' Clears every box, including disabled ones, but leaves the selected option, the enabled
    ''' states, the combo items and the strPNr…strArt variables unchanged.
    ''' </summary>
    Private Sub btnLöschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        ' ### Daten im Formular löschen
        txtPNr.Text = ""
        txtKzBez.Text = ""
        txtBez.Text = ""
        txtKdNr.Text = ""
        txtKdRefNr.Text = ""
        cboAuswahl.Text = ""
        txtNummer.Text = ""
        txtBelNr.Text = ""
        txtArt.Text = ""
    End Sub


End Class
