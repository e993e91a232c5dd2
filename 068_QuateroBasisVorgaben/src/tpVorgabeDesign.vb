''' <summary>
''' Lets the user pick calendar colours, a calendar font and a frame colour. Each setting is stored
''' as text in a hidden-style text box, and a preview box next to it shows the colour as its
''' background or the font as its own font. On load, the stored texts are parsed back into those
''' previews. The pick buttons open a standard dialog and write the choice to both the preview and
''' the text. The default button overwrites every setting with fixed values.
''' </summary>
Public Class tpVorgabeDesign

    Private Sub tpVorgabeDesign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Colours are kept as Win32 integer values in text form; CInt throws if a text box is
        ' empty or non-numeric, so the texts must be filled before Load runs.
        txtKalenderfarbeAuswahl.BackColor = ColorTranslator.FromWin32(CInt(txtKalenderFarbe.Text))
        txtFeiertagFarbeAuswahl.BackColor = ColorTranslator.FromWin32(CInt(txtFeiertagFarbe.Text))
        txtHeuteFarbeAuswahl.BackColor = ColorTranslator.FromWin32(CInt(txtHeuteFarbe.Text))
        txtJetztFarbeAuswahl.BackColor = ColorTranslator.FromWin32(CInt(txtJetztFarbe.Text))

        ' The font is rebuilt from three text fields; the style integer is cast to FontStyle
        ' flags, e.g. 3 gives Bold combined with Italic (1 + 2).
        txtKalenderSchrift.Font = New Font(txtKalenderSchriftName.Text, CSng(txtKalenderSchriftSize.Text), CType(CInt(txtKalenderSchriftStyle.Text), FontStyle), GraphicsUnit.Point)

        txtRahmenfarbeAuswahl.BackColor = ColorTranslator.FromWin32(CInt(txtRahmenfarbe.Text))

        ' The same call is made on CheckedChanged, so the frame fields match the checkbox from the
        ' start and not only after the user toggles it.
        FelderEnabledSetzen("TerminrahmenFelder", chkSpezRahmenfarbe.Checked)

    End Sub

    Private Sub btnAuswahlKalenderFarbe_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlKalenderFarbe.Click
        Dim dlgColor As New ColorDialog
        Dim result As DialogResult
        result = dlgColor.ShowDialog()
        ' Any result other than Cancel counts as acceptance; the preview and the stored text are
        ' both updated so the next Load reproduces the same colour.
        If Not result = DialogResult.Cancel Then
            txtKalenderfarbeAuswahl.BackColor = dlgColor.Color
            txtKalenderFarbe.Text = CStr(ColorTranslator.ToWin32(dlgColor.Color))
        End If
    End Sub

    Private Sub btnAuswahlFeiertagFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlFeiertagFarbe.Click
        Dim dlgColor As New ColorDialog
        Dim result As DialogResult
        result = dlgColor.ShowDialog()
        If Not result = DialogResult.Cancel Then
            txtFeiertagFarbeAuswahl.BackColor = dlgColor.Color
            txtFeiertagFarbe.Text = CStr(ColorTranslator.ToWin32(dlgColor.Color))
        End If

    End Sub

    Private Sub btnAuswahlHeuteFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlHeuteFarbe.Click
        Dim dlgColor As New ColorDialog
        Dim result As DialogResult
        result = dlgColor.ShowDialog()
        If Not result = DialogResult.Cancel Then
            txtHeuteFarbeAuswahl.BackColor = dlgColor.Color
            txtHeuteFarbe.Text = CStr(ColorTranslator.ToWin32(dlgColor.Color))
        End If

    End Sub

    Private Sub btnAuswahlJetztFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuswahlJetztFarbe.Click
        Dim dlgColor As New ColorDialog
        Dim result As DialogResult
        result = dlgColor.ShowDialog()
        If Not result = DialogResult.Cancel Then
            txtJetztFarbeAuswahl.BackColor = dlgColor.Color
            txtJetztFarbe.Text = CStr(ColorTranslator.ToWin32(dlgColor.Color))
        End If
    End Sub

    Private Sub btnKalenderSchrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKalenderSchrift.Click
        Dim dlgFont As New FontDialog
        ' Preloading the current font makes the dialog open on the present selection instead of
        ' its default.
        dlgFont.Font = txtKalenderSchrift.Font

        Dim result As DialogResult
        result = dlgFont.ShowDialog()
        If Not result = DialogResult.Cancel Then
            txtKalenderSchriftSize.Text = CStr(dlgFont.Font.Size)
            txtKalenderSchriftName.Text = dlgFont.Font.Name
            ' The style is stored as its integer flag value, the same form Load casts back to
            ' FontStyle.
            txtKalenderSchriftStyle.Text = CStr(CInt(dlgFont.Font.Style))


            ' The preview takes the dialog's font directly instead of rebuilding it from the three
            ' texts.
            txtKalenderSchrift.Font = dlgFont.Font
        End If
    End Sub

    Private Sub btnRahmenfarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRahmenfarbe.Click

        Dim dlgColor As New ColorDialog
        Dim result As DialogResult
        result = dlgColor.ShowDialog()
        If Not result = DialogResult.Cancel Then
            txtRahmenfarbeAuswahl.BackColor = dlgColor.Color
            txtRahmenfarbe.Text = CStr(ColorTranslator.ToWin32(dlgColor.Color))
        End If
    End Sub

    ''' <summary>
    ''' Both the preview and the text are written for each setting; the font texts (size 7, style 0)
    ''' match the Regular 7-point font set below.
    ''' </summary>
    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        txtKalenderfarbeAuswahl.BackColor = ColorTranslator.FromWin32(16041896)
        txtKalenderFarbe.Text = "16041896"

        txtFeiertagFarbeAuswahl.BackColor = ColorTranslator.FromWin32(14993865)
        txtFeiertagFarbe.Text = "14993865"

        txtHeuteFarbeAuswahl.BackColor = ColorTranslator.FromWin32(11448063)
        txtHeuteFarbe.Text = "11448063"

        txtJetztFarbeAuswahl.BackColor = ColorTranslator.FromWin32(255)
        txtJetztFarbe.Text = "255"

        txtKalenderSchriftSize.Text = CStr(7)
        txtKalenderSchriftName.Text = "Arial"
        txtKalenderSchriftStyle.Text = CStr(0)
        txtKalenderSchrift.Font = New Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point)

        txtRahmenfarbeAuswahl.BackColor = ColorTranslator.FromWin32(11534336)
        txtRahmenfarbe.Text = "11534336"

    End Sub

    Private Sub chkSpezRahmenfarbe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpezRahmenfarbe.CheckedChanged
        ' Keeps the frame fields' enabled state in step with the checkbox on every change.
        FelderEnabledSetzen("TerminrahmenFelder", chkSpezRahmenfarbe.Checked)
    End Sub

End Class
