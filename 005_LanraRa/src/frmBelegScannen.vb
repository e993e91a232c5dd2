' Collects index data for a paper document, runs the scan dialog, and then files the scanned
' document in Elo. There are three modes: Debitoren, Kreditoren and EvrovanWord. The radio buttons
' pick the mode, which sets the enabled fields and the document types in cboAuswahl. At load, the
' fields are filled from the shared Elo values. btnScannen_Click copies the fields, refuses to
' scan unless the Postbox is empty, and waits for frmScanDialog through flags in Funktionen. It
' then calls the EloRemote indexing and filing methods that match the mode and the chosen document
' type.
Imports PureComponents.EntrySet.Extenders

Public Class frmBelegScannen

    ''' <summary>
    ''' Optional EloRemote instance from the caller; when it is Nothing, each scan creates its own
    ''' EloRemote.
    ''' </summary>
    Private _ObjELO As EloRemote

    Public Sub New()
        ' The PureComponents runtime key is set before InitializeComponent, so it is in place
        ' before any of the library's controls are created.
        Licensing.RunTimeLicenseKey = "YOUR-LICENSE-KEY"
        InitializeComponent()
    End Sub

    Public Sub New(ByVal nObjELO As EloRemote)
        ' Chains to the parameterless constructor so the license key and InitializeComponent still
        ' run before the injected instance is stored.
        Me.New()
        _ObjELO = nObjELO
    End Sub


    Private Sub frmBelegScannen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking this raises optEvrovanWord_CheckedChanged, which sets which fields are enabled
        ' before they are filled from the Elo values.
        optEvrovanWord.Checked = True
        ' The remaining fields are filled from the shared Elo values; cboAuswahl is cleared
        ' instead, because its items depend on the mode.
        txtPNr.Text = Elo.strPNr
        txtKzBez.Text = Elo.strKzBez
        txtBez.Text = Elo.strBez
        txtKdNr.Text = Elo.strKdNr
        txtKdRefNr.Text = Elo.strKdRefNr
        cboAuswahl.Text = ""
        txtNummer.Text = Elo.strNummer
        txtBelNr.Text = Elo.strBelNr
        txtArt.Text = Elo.strArt
        txtDatum.Text = Elo.strDatum
    End Sub

    Private Sub frmBelegScannen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Brings the form to the foreground once it is first displayed.
        Me.Activate()
    End Sub

    Private Sub optDebitoren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles optDebitoren.CheckedChanged
        ' CheckedChanged also fires for the button being unchecked, so only the newly checked
        ' option reconfigures the fields.
        If optDebitoren.Checked Then
            fktSetVisFields_Debitoren()
            txtPNr.Focus()
        End If
    End Sub

    Private Sub optKreditoren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles optKreditoren.CheckedChanged
        If optKreditoren.Checked Then
            fktSetVisFields_Kreditoren()
            txtPNr.Focus()
        End If
    End Sub

    Private Sub optEvrovanWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles optEvrovanWord.CheckedChanged
        ' In this mode only txtKdNr and txtArt are editable, so focus goes to txtKdNr instead of
        ' txtPNr.
        If optEvrovanWord.Checked Then
            fktSetVisFields_EvrovanWord()
            txtKdNr.Focus()
        End If
    End Sub

    Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnAbbruch.Click
        Me.Close()
    End Sub

    Private Sub btnScannen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnScannen.Click
        ' With Resume Next, a failing statement is skipped and the handler goes on, including the
        ' indexing and filing calls below.
        On Error Resume Next

        Log.WriteInLogFile("---[frmBelegScannen_btnScannen_Click]---", Log.TypeFunction.FunctionBegin)

        Dim f As New frmScanDialog

        Dim o As EloRemote
        If _ObjELO Is Nothing Then
            o = New EloRemote
        Else
            o = _ObjELO
        End If

        ' Every field is copied into a local here, before the form is hidden and closed, so the
        ' later indexing does not read the controls.
        Dim strPNr As String = txtPNr.Text
        Dim strKzBez As String = txtKzBez.Text
        Dim strBez As String = txtBez.Text
        Dim strKdNr As String = txtKdNr.Text
        Dim strKdRefNr As String = txtKdRefNr.Text
        Dim strNummer As String = txtNummer.Text
        Dim strBelNr As String = txtBelNr.Text
        Dim strDatum As String = txtDatum.Text
        Dim strAuswahl As String = cboAuswahl.Text
        Dim strArt As String = txtArt.Text

        ' Text that is not a date is replaced by the current date and time, so the CDate and
        ' Format(…, "yyyy") calls below get a valid date.
        If Not IsDate(strDatum) Then
            strDatum = CStr(Now)
        End If

        ' ELO_UpdatePostbox returns the number of Postbox entries; any count above zero stops the
        ' scan, with the form still visible.
        Dim intCountPost As Integer = Elo.ELO_UpdatePostbox()

        If intCountPost > 0 Then
            MsgBox("Es befinden sich Dokumente in der Postbox. Es kann nur gescannt werden, wenn die Postbox leer ist.", MsgBoxStyle.Critical, "!!! ACHTUNG ")
            Exit Sub
        End If

        ' The form is hidden rather than closed while Elo is maximized and the scan dialog runs,
        ' so a cancelled scan can show it again.
        Me.Hide()

        Elo.ELO_EloWindow(Elo.TypeELO_EloWindow.MAXIMIZE)
        Elo.ELO_BringToFront()

        ' The scan dialog starts with the default scan profile and the default batch-or-single
        ' setting held in Funktionen.
        f.intScanProfil = Funktionen.intScanProfil_Vorgabe
        f.intStapelOderEinzel = Funktionen.intStapelOderEinzel_Vorgabe
        f.Show()

        ' Polls the flags that frmScanDialog maintains, with DoEvents keeping the UI responsive. A
        ' cancel shows this form again and leaves without indexing. A closed dialog closes this
        ' form, and the handler then carries on with the indexing below.
        Do
            If Funktionen.blnScanDialogAbbruch Then
                Me.Show()
                Exit Sub
            ElseIf Funktionen.blnScanDialogIsOpen = False Then
                Me.Close()
                Exit Do
            End If

            Application.DoEvents()
        Loop

        ' The mode is read from the radio buttons after the dialog has finished; the option cannot
        ' be changed during the wait because the form is hidden.
        If optDebitoren.Checked Then

            Log.WriteInLogFile("Debitor ausgewählt", Log.TypeFunction.Log)
            Log.WriteInLogFile("Auswahl: " & strAuswahl, Log.TypeFunction.Log)

            ' Each Case string must match an item added in fktSetVisFields_Debitoren exactly; a
            ' renamed item falls through to Case Else. The Nummer value is passed in a different
            ' positional slot per type, for example sixth for ANGEBOT and seventh for
            ' AUFTRAGSBESTÄTIGUNG.
            Select Case strAuswahl
                Case "ANGEBOT"
                    Log.WriteInLogFile("ANGEBOT wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, strNummer, "", "", "", "", "", "", "", strDatum, False, _
                                                EloRemote.AblageortDebitor.ANGEBOT)

                    ' Filing receives the target location, the first character of the KzBez text
                    ' and the four-digit year of the date.
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.ANGEBOT, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))

                Case "AUFTRAGSBESTÄTIGUNG"
                    Log.WriteInLogFile("AUFTRAGSBESTÄTIGUNG wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", strNummer, "", "", "", "", "", "", strDatum, False, _
                                                EloRemote.AblageortDebitor.AUFTRAGSBESTÄTIGUNG)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.AUFTRAGSBESTÄTIGUNG, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "ARBEITSAUFTRAG"
                    Log.WriteInLogFile("ARBEITSAUFTRAG wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", "", "", "", "", "", "", strDatum, False, _
                                        EloRemote.AblageortDebitor.ARBEITSAUFTRÄGE)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.ARBEITSAUFTRÄGE, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "BLANKETT"
                    Log.WriteInLogFile("BLANKETT wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", strNummer, "", "", "", "", "", strDatum, False, _
                                        EloRemote.AblageortDebitor.BLANKETT)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.BLANKETT, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "GUTSCHRIFT"
                    Log.WriteInLogFile("GUTSCHRIFT wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", "", strNummer, "", "", "", "", strDatum, False, _
                                        EloRemote.AblageortDebitor.GUTSCHRIFT)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.GUTSCHRIFT, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "LIEFERSCHEIN"
                    Log.WriteInLogFile("LIEFERSCHEIN wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", "", "", strNummer, "", "", "", strDatum, False, _
                                        EloRemote.AblageortDebitor.LIEFERSCHEIN)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.LIEFERSCHEIN, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "MAHNUNG"
                    Log.WriteInLogFile("MAHNUNG wird verschalgwortet", Log.TypeFunction.Log)
                    ' For MAHNUNG, strNummer is passed in the third position, where the other
                    ' types pass strBez, and no later Nummer slot is filled.
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strNummer, strKdNr, strKdRefNr, "", "", "", "", "", "", "", "", strDatum, False, _
                                        EloRemote.AblageortDebitor.MAHNUNG)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.MAHNUNG, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "MATERIALBEDARFSLISTE"
                    Log.WriteInLogFile("MATERIALBEDARFSLISTE wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", "", "", "", "", strNummer, "", strDatum, False, _
                                        EloRemote.AblageortDebitor.MATERIALBEDARFSLISTE)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.MATERIALBEDARFSLISTE, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "RECHNUNG"
                    Log.WriteInLogFile("RECHNUNG wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", "", "", "", "", "", strNummer, strDatum, False, _
                                        EloRemote.AblageortDebitor.RECHNUNG)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.RECHNUNG, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "KUNDENDIENSTBERICHT"
                    Log.WriteInLogFile("KUNDENDIENSTBERICHT wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", "", "", "", "", "", "", strDatum, False, _
                                        EloRemote.AblageortDebitor.KUNDENDIENSTBERICHT)
                    o.Ablegen_Debitor(EloRemote.AblageortDebitor.KUNDENDIENSTBERICHT, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                ' With no recognised type, the document is indexed with the RECHNUNG location but
                ' not filed. Instead, the Elo Postbox view is opened, all its lines are selected
                ' and the PlpTreePost element is clicked.
                Case Else
                    Log.WriteInLogFile("-ohne Auswahl- wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Debitor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", "", "", "", "", "", "", strDatum, False, _
                                        EloRemote.AblageortDebitor.RECHNUNG)
                    Elo.ELO_SelectView(Elo.TypeElo_SelectView.Postbox)
                    Elo.ELO_SelectAllPostBoxLines()
                    Elo.ELO_ClickOn(Elo.TypeELO_ClickOn.PlpTreePost)
            End Select

        ElseIf optKreditoren.Checked Then

            Log.WriteInLogFile("Kreditor ausgewählt", Log.TypeFunction.Log)
            Log.WriteInLogFile("Auswahl: " & cboAuswahl.Text, Log.TypeFunction.Log)

            ' The Case strings must match the items from fktSetVisFields_Kreditoren. The combo
            ' text "GUTSCHRIFT" maps to the GUTSCHRIFTEN location. strBelNr always goes in the
            ' eighth slot, while strNummer moves by type.
            Select Case strAuswahl
                Case "BESTELLUNG"
                    Log.WriteInLogFile("BESTELLUNG wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Kreditor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, strNummer, "", strBelNr, "", "", strDatum, False, _
                                        EloRemote.AblageortKreditor.BESTELLUNG)
                    o.Ablegen_Kreditor(EloRemote.AblageortKreditor.BESTELLUNG, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "LIEFERSCHEIN"
                    Log.WriteInLogFile("LIEFERSCHEIN wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Kreditor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", strBelNr, strNummer, "", strDatum, False, _
                                        EloRemote.AblageortKreditor.LIEFERSCHEIN)
                    o.Ablegen_Kreditor(EloRemote.AblageortKreditor.LIEFERSCHEIN, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "RECHNUNG"
                    Log.WriteInLogFile("RECHNUNG wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Kreditor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", strNummer, strBelNr, "", "", strDatum, False, _
                                        EloRemote.AblageortKreditor.RECHNUNG)
                    o.Ablegen_Kreditor(EloRemote.AblageortKreditor.RECHNUNG, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "GUTSCHRIFT"
                    Log.WriteInLogFile("GUTSCHRIFT wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Kreditor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", strBelNr, "", strNummer, strDatum, False, _
                                        EloRemote.AblageortKreditor.GUTSCHRIFTEN)
                    o.Ablegen_Kreditor(EloRemote.AblageortKreditor.GUTSCHRIFTEN, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                Case "MAHNUNG"
                    Log.WriteInLogFile("MAHNUNG wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Kreditor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", strNummer, strBelNr, "", "", strDatum, False, _
                                        EloRemote.AblageortKreditor.MAHNUNG)
                    o.Ablegen_Kreditor(EloRemote.AblageortKreditor.MAHNUNG, strKzBez.Substring(0, 1), Format(CDate(strDatum), "yyyy"))
                ' As in the Debitoren branch, an unknown or empty type is indexed with the
                ' BESTELLUNG location and left for the Postbox steps instead of being filed.
                Case Else
                    Log.WriteInLogFile("-ohne Auswahl- wird verschalgwortet", Log.TypeFunction.Log)
                    o.Verschlagworten_Kreditor(strPNr, strKzBez, strBez, strKdNr, strKdRefNr, "", "", strBelNr, "", "", strDatum, False, _
                                        EloRemote.AblageortKreditor.BESTELLUNG)
                    Elo.ELO_SelectView(Elo.TypeElo_SelectView.Postbox)
                    Elo.ELO_SelectAllPostBoxLines()
                    Elo.ELO_ClickOn(Elo.TypeELO_ClickOn.PlpTreePost)
            End Select

        Else

            Log.WriteInLogFile("EvrovanWord ausgewählt", Log.TypeFunction.Log)

            ' EvrovanWord documents are indexed only from KzBez, Bez, Art, KdNr and the date, and
            ' are never filed here; they always end with the Postbox selection steps.
            o.Verschlagworten_EvrovanWord(strKzBez, strBez, strArt, strKdNr, strDatum, False)
            Elo.ELO_SelectView(Elo.TypeElo_SelectView.Postbox)
            Elo.ELO_SelectAllPostBoxLines()
            Elo.ELO_ClickOn(Elo.TypeELO_ClickOn.PlpTreePost)

        End If

        ' The end-of-function log entry is written only on the path that completes the indexing.
        ' The cancel and non-empty-Postbox exits skip it.
        Log.WriteInLogFile("---[frmBelegScannen_btnScannen_Click]---", Log.TypeFunction.FunctionEnd)

        Me.Close()
    End Sub

    Private Sub txtDatum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtDatum.LostFocus
        On Error Resume Next
        ' A text that converts to a date is rewritten in dd.MM.yyyy form; otherwise the field is
        ' emptied, so btnScannen_Click then falls back to the current date.
        If IsDate(Format(CDate(txtDatum.Text), "dd.MM.yyyy")) Then
            txtDatum.Text = Format(CDate(txtDatum.Text), "dd.MM.yyyy")
        Else
            txtDatum.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Empties all input fields and the combo text, but leaves the chosen mode, the enabled state
    ''' and the combo items unchanged.
    ''' </summary>
    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        txtPNr.Text = ""
        txtKzBez.Text = ""
        txtBez.Text = ""
        txtKdNr.Text = ""
        txtKdRefNr.Text = ""
        cboAuswahl.Text = ""
        txtNummer.Text = ""
        txtBelNr.Text = ""
        txtArt.Text = ""
        txtDatum.Text = ""
    End Sub

    ''' <summary>
    ''' All fields except txtArt are enabled. The combo is reloaded with the Debitoren types, which
    ''' btnScannen_Click matches by exact text. Clearing the text first drops any type chosen under
    ''' another mode.
    ''' </summary>
    Private Sub fktSetVisFields_Debitoren()
        txtPNr.Enabled = True
        txtKzBez.Enabled = True
        txtBez.Enabled = True
        txtKdNr.Enabled = True
        txtKdRefNr.Enabled = True
        cboAuswahl.Enabled = True
        txtNummer.Enabled = True
        txtBelNr.Enabled = True
        txtArt.Enabled = False

        cboAuswahl.Text = ""
        cboAuswahl.Items.Clear()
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

    ''' <summary>
    ''' Like the Debitoren setup, but txtBelNr is disabled as well, and only the five Kreditoren
    ''' types are offered.
    ''' </summary>
    Private Sub fktSetVisFields_Kreditoren()
        txtPNr.Enabled = True
        txtKzBez.Enabled = True
        txtBez.Enabled = True
        txtKdNr.Enabled = True
        txtKdRefNr.Enabled = True
        cboAuswahl.Enabled = True
        txtNummer.Enabled = True
        txtBelNr.Enabled = False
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
    ''' Only txtKdNr and txtArt stay editable. The combo keeps its current items but is disabled,
    ''' because the EvrovanWord branch ignores the chosen type.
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
End Class
