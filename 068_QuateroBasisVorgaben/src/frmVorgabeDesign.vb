''' <summary>
''' Edits a form background setting that is either one color or a gradient from a start ("Von") to
''' an end ("Bis") color. Each color is kept twice: as a Win32 color integer in a text box, and as
''' the BackColor of a matching swatch text box. On load the swatches are rebuilt from the stored
''' integers. Each picker button updates both copies, the standard button resets everything, and the
''' gradient checkbox decides which control group is enabled.
''' </summary>
Public Class frmVorgabeDesign

    Private Sub AlgVorgabeDesign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' CInt throws if the text is empty or not numeric, so all three value text boxes must hold
        ' integers before Load runs.
        txtFormularfarbeAuswahl.BackColor = System.Drawing.ColorTranslator.FromWin32(CInt(txtFormularFarbe.Text))

        txtFormularfarbeAuswahlVon.BackColor = System.Drawing.ColorTranslator.FromWin32(CInt(txtFormularFarbeVon.Text))

        txtFormularfarbeAuswahlBis.BackColor = System.Drawing.ColorTranslator.FromWin32(CInt(txtFormularFarbeBis.Text))

        ' The checkbox handler only reacts to later changes, so the enabled state for the initial
        ' checkbox value is applied here.
        SetVonBisStatus()

    End Sub

    Private Sub btnAuswahlFormularFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlFormularFarbe.Click

        Dim dlgfarb As New ColorDialog

        Dim Res As DialogResult

        Res = dlgfarb.ShowDialog()

        ' Any result other than Cancel is accepted. ToWin32 writes the integer that Load's
        ' FromWin32 reads back, which keeps swatch and text in step.
        If Res <> DialogResult.Cancel Then
            txtFormularfarbeAuswahl.BackColor = dlgfarb.Color
            txtFormularFarbe.Text = CStr(System.Drawing.ColorTranslator.ToWin32(dlgfarb.Color))
        End If

    End Sub

    Private Sub btnAuswahlFormularFarbeVon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlFormularFarbeVon.Click

        Dim dlgfarb As New ColorDialog

        Dim Res As DialogResult

        Res = dlgfarb.ShowDialog()

        ' Same pattern as the single-color picker, applied to the gradient start color.
        If Res <> DialogResult.Cancel Then
            txtFormularfarbeAuswahlVon.BackColor = dlgfarb.Color
            txtFormularFarbeVon.Text = CStr(System.Drawing.ColorTranslator.ToWin32(dlgfarb.Color))
        End If

    End Sub

    Private Sub btnAuswahlFormularFarbeBis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlFormularFarbeBis.Click

        Dim dlgfarb As New ColorDialog

        Dim Res As DialogResult

        Res = dlgfarb.ShowDialog()

        ' Same pattern as the single-color picker, applied to the gradient end color.
        If Res <> DialogResult.Cancel Then
            txtFormularfarbeAuswahlBis.BackColor = dlgfarb.Color
            txtFormularFarbeBis.Text = CStr(System.Drawing.ColorTranslator.ToWin32(dlgfarb.Color))
        End If
    End Sub

    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click

        ' Fixed Win32 values are written to both swatch and text. The single color and the
        ' gradient start color share one value.
        txtFormularfarbeAuswahl.BackColor = System.Drawing.ColorTranslator.FromWin32(15329769)
        txtFormularFarbe.Text = "15329769"
        txtFormularfarbeAuswahlVon.BackColor = System.Drawing.ColorTranslator.FromWin32(15329769)
        txtFormularFarbeVon.Text = "15329769"
        txtFormularfarbeAuswahlBis.BackColor = System.Drawing.ColorTranslator.FromWin32(12632256)
        txtFormularFarbeBis.Text = "12632256"
        chkFarbverlaufHG.Checked = False
        chkModMenü.Checked = True

        radGrpFormularSchriftgröße.VorgabeSelectedValue = 0

    End Sub

    ''' <summary>
    ''' When checked, the gradient controls are enabled and the single-color controls disabled;
    ''' unchecked reverses this, so only one group is usable at a time.
    ''' </summary>
    Private Sub SetVonBisStatus()

        btnAuswahlFormularFarbeVon.Enabled = chkFarbverlaufHG.Checked
        btnAuswahlFormularFarbeBis.Enabled = chkFarbverlaufHG.Checked
        txtFormularfarbeAuswahlVon.Enabled = chkFarbverlaufHG.Checked
        txtFormularfarbeAuswahlBis.Enabled = chkFarbverlaufHG.Checked
        txtFormularFarbeVon.Enabled = chkFarbverlaufHG.Checked
        txtFormularFarbeBis.Enabled = chkFarbverlaufHG.Checked
        lblFarbverlauf.Enabled = chkFarbverlaufHG.Checked

        btnAuswahlFormularFarbe.Enabled = Not chkFarbverlaufHG.Checked
        txtFormularfarbeAuswahl.Enabled = Not chkFarbverlaufHG.Checked
        txtFormularFarbe.Enabled = Not chkFarbverlaufHG.Checked
        lblHintergrundfarbe.Enabled = Not chkFarbverlaufHG.Checked

    End Sub

    Private Sub chkFarbverlaufHG_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFarbverlaufHG.CheckStateChanged
        SetVonBisStatus()
    End Sub

End Class
