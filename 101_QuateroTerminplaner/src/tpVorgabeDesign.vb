' Settings page for the calendar's look: background, holiday, today, now and frame colours plus
' the calendar font. Each setting is stored as text in a text box, with colours as Win32 integers
' and the font split into name, size and numeric style. A paired preview box shows that setting.
' Load turns the stored text into the previews, so the text boxes must already hold numeric
' strings or CInt and CSng raise an exception. The dialog buttons and the Standard button always
' update text and preview together.
Imports Quatero.Basis.Vorgaben

Public Class tpVorgabeDesign

    Private Sub tpVorgabeDesign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FromWin32 reads the integer as a Win32 colour value, the same form ToWin32 writes in the
        ' colour handlers, so stored values round-trip.
        txtKalenderfarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(CInt(txtKalenderFarbe.Text))
        txtFeiertagFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(CInt(txtFeiertagFarbe.Text))
        txtHeuteFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(CInt(txtHeuteFarbe.Text))
        txtJetztFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(CInt(txtJetztFarbe.Text))
        ' The style integer is cast to FontStyle flags: "0" gives Regular and "3" gives Bold plus
        ' Italic.
        txtKalenderSchrift.Font = New Drawing.Font(txtKalenderSchriftName.Text, CSng(txtKalenderSchriftSize.Text), CType(CInt(txtKalenderSchriftStyle.Text), Drawing.FontStyle), Drawing.GraphicsUnit.Point)
        txtRahmenfarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(CInt(txtRahmenfarbe.Text))
        ' Sets the frame fields' state from the checkbox once at load, because CheckedChanged does
        ' not fire when the stored value equals the default.
        FelderEnabledSetzen("TerminrahmenFelder", chkSpezRahmenfarbe.Checked)
    End Sub

    Private Sub btnAuswahlKalenderFarbe_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlKalenderFarbe.Click
        Dim FarbMixer As New ColorDialog
        ' The empty Then branch means Cancel leaves both the preview and the stored value
        ' untouched.
        If FarbMixer.ShowDialog() = DialogResult.Cancel Then
        Else
            txtKalenderfarbeAuswahl.BackColor = FarbMixer.Color
            ' The Integer from ToWin32 is implicitly converted to text; the alpha channel is not
            ' kept.
            txtKalenderFarbe.Text = Drawing.ColorTranslator.ToWin32(FarbMixer.Color)
        End If
    End Sub

    Private Sub btnAuswahlFeiertagFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlFeiertagFarbe.Click
        Dim FarbMixer As New ColorDialog
        If FarbMixer.ShowDialog() = DialogResult.Cancel Then
        Else
            txtFeiertagFarbeAuswahl.BackColor = FarbMixer.Color
            txtFeiertagFarbe.Text = Drawing.ColorTranslator.ToWin32(FarbMixer.Color)
        End If
    End Sub

    Private Sub btnAuswahlHeuteFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlHeuteFarbe.Click
        Dim FarbMixer As New ColorDialog
        If FarbMixer.ShowDialog() = DialogResult.Cancel Then
        Else
            txtHeuteFarbeAuswahl.BackColor = FarbMixer.Color
            txtHeuteFarbe.Text = Drawing.ColorTranslator.ToWin32(FarbMixer.Color)
        End If

    End Sub
    Private Sub btnAuswahlJetztFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlJetztFarbe.Click
        Dim FarbMixer As New ColorDialog
        If FarbMixer.ShowDialog() = DialogResult.Cancel Then
        Else
            txtJetztFarbeAuswahl.BackColor = FarbMixer.Color
            txtJetztFarbe.Text = Drawing.ColorTranslator.ToWin32(FarbMixer.Color)
        End If

    End Sub

    Private Sub btnKalenderSchrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKalenderSchrift.Click
        Dim FontMixer As New FontDialog
        ' Opens the dialog on the current font so an unchanged OK keeps the same values.
        FontMixer.Font = txtKalenderSchrift.Font
        If FontMixer.ShowDialog = Windows.Forms.DialogResult.Cancel Then
        Else
            ' The Single size becomes text through implicit conversion; Load reads it back with
            ' CSng under the same culture.
            txtKalenderSchriftSize.Text = FontMixer.Font.Size
            txtKalenderSchriftName.Text = FontMixer.Font.Name
            ' CStr on the FontStyle enum yields its number, so Bold plus Italic is stored as "3",
            ' which Load's CInt accepts.
            txtKalenderSchriftStyle.Text = CStr(FontMixer.Font.Style)
            txtKalenderSchrift.Font = FontMixer.Font
        End If

    End Sub

    Private Sub btnRahmenfarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRahmenfarbe.Click
        Dim FarbMixer As New ColorDialog
        If FarbMixer.ShowDialog() = DialogResult.Cancel Then
        Else
            txtRahmenfarbeAuswahl.BackColor = FarbMixer.Color
            txtRahmenfarbe.Text = Drawing.ColorTranslator.ToWin32(FarbMixer.Color)
        End If

    End Sub

    ''' <summary>
    ''' Resets every setting to fixed defaults, writing each preview and its text box in step.
    ''' </summary>
    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        txtKalenderfarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(16041896)
        txtKalenderFarbe.Text = "16041896"
        txtFeiertagFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(14993865)
        txtFeiertagFarbe.Text = "14993865"
        txtHeuteFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(11448063)
        txtHeuteFarbe.Text = "11448063"
        txtJetztFarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(255)
        txtJetztFarbe.Text = "255"
        txtKalenderSchriftSize.Text = 7
        txtKalenderSchriftName.Text = "Arial"
        txtKalenderSchriftStyle.Text = 0
        ' Built directly rather than from the text boxes; style 0 above corresponds to Regular
        ' here.
        txtKalenderSchrift.Font = New Drawing.Font("Arial", 7, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point)
        txtRahmenfarbeAuswahl.BackColor = Drawing.ColorTranslator.FromWin32(11534336)
        txtRahmenfarbe.Text = "11534336"
    End Sub

    Private Sub chkSpezRahmenfarbe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpezRahmenfarbe.CheckedChanged
        ' Same call as in Load, so the frame field group follows the checkbox on every change.
        FelderEnabledSetzen("TerminrahmenFelder", chkSpezRahmenfarbe.Checked)
    End Sub
End Class
