' Lets the user enter one numeric value for each of ten holidays, with each value paired with a
' checkbox that switches its text field off. Each checkbox and text field pair runs through
' SetControlZustand, both once on load and again every time that checkbox changes. A checked box
' forces its field to zero and locks it. Leaving any of the text fields reformats all ten fields,
' so every field keeps the same number layout. Load must set the control states before formatting,
' so that checked fields are already zero when they are formatted.
Imports Quatero.Basis.Datentypen.UtilDouble

''' <summary>
''' The checkbox and text field controls named here are used in fixed pairs. Adding a holiday means
''' extending the load list, adding a CheckedChanged handler, adding the field to the Leave handler
''' list and adding a line in FelderFormatieren.
''' </summary>
Public Class tpVorgabeFeiertage

#Region " Datenfelder laden/speichern "

    '----------------------------------------------------------------------------------------------------
    ' Zustand der Controls beim Laden setzen
    '----------------------------------------------------------------------------------------------------
    Private Sub tpVorgabeFeiertage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs in pair order, and each unchecked pair calls Focus on its field. The last unchecked
        ' field in this list is therefore the last one asked for focus.
        SetControlZustand(chkHldKoenige, txtHldreiKoenige)
        SetControlZustand(chkRosenmontag, txtRosenmontag)
        SetControlZustand(chkFaschingsdie, txtFaschingsdie)
        SetControlZustand(chkFonleich, txtFronleich)
        SetControlZustand(chkMariaHimmel, txtMariaHimmel)
        SetControlZustand(chkReformationstag, txtReformationstag)
        SetControlZustand(chkAllerheiligen, txtAllerheil)
        SetControlZustand(chkBußuBettag, txtBußuBet)
        SetControlZustand(chkHeiligabend, txtHeiligabend)
        SetControlZustand(chkSylvester, txtSylvester)

        ' Formatting comes after all states are set, so the "0" written into checked fields is
        ' shown in the two-decimal layout as well.
        FelderFormatieren()
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Zustand des Controls nach Statusänderung der Checkbox setzen
    '----------------------------------------------------------------------------------------------------
    Private Sub SetControlZustand(ByVal chkBox As CheckBox, ByVal txtFeld As Quatero.Basis.Vorgaben.VorgabeTextBox)
        ' Checked means the field takes no input. Its text is reset to "0" and it is disabled, so
        ' an earlier value does not stay in a locked field.
        If chkBox.Checked = True Then
            With txtFeld
                ' CType(0, String) yields the text "0", which FelderFormatieren can later turn
                ' into a formatted zero.
                .Text = CType(0, String)
                .Enabled = False
            End With
        Else
            ' Unchecking enables the field again but leaves its current text alone. A field that
            ' was locked to zero stays at zero until the user changes it.
            With txtFeld
                .Enabled = True
                ' Moves the cursor into the field that was just unlocked, ready for input.
                .Focus()
            End With
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' HldreiKoenige
    '----------------------------------------------------------------------------------------------------
    Private Sub chkHldKoenige_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHldKoenige.CheckedChanged
        ' Each holiday handler passes only its own fixed pair, so a change to one checkbox never
        ' touches another field.
        SetControlZustand(chkHldKoenige, txtHldreiKoenige)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Rosenmontag
    '----------------------------------------------------------------------------------------------------
    Private Sub chkRosenmontag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRosenmontag.CheckedChanged
        SetControlZustand(chkRosenmontag, txtRosenmontag)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Faschingsdienstag
    '----------------------------------------------------------------------------------------------------
    Private Sub chkFaschingsdie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFaschingsdie.CheckedChanged
        SetControlZustand(chkFaschingsdie, txtFaschingsdie)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Fronleichnam
    '----------------------------------------------------------------------------------------------------
    Private Sub chkFonleich_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFonleich.CheckedChanged
        SetControlZustand(chkFonleich, txtFronleich)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Maria Himmelfahrt
    '----------------------------------------------------------------------------------------------------
    Private Sub chkMariaHimmel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMariaHimmel.CheckedChanged
        SetControlZustand(chkMariaHimmel, txtMariaHimmel)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Reformationstag
    '----------------------------------------------------------------------------------------------------
    Private Sub chkReformationstag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReformationstag.CheckedChanged
        SetControlZustand(chkReformationstag, txtReformationstag)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Allerheiligen
    '----------------------------------------------------------------------------------------------------
    Private Sub chkAllerheiligen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllerheiligen.CheckedChanged
        SetControlZustand(chkAllerheiligen, txtAllerheil)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Buß- und Bettag
    '----------------------------------------------------------------------------------------------------
    Private Sub chkBußuBettag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBußuBettag.CheckedChanged
        SetControlZustand(chkBußuBettag, txtBußuBet)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Heiligabend
    '----------------------------------------------------------------------------------------------------
    Private Sub chkHeiligabend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHeiligabend.CheckedChanged
        SetControlZustand(chkHeiligabend, txtHeiligabend)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Sylvester
    '----------------------------------------------------------------------------------------------------
    Private Sub chkSylvester_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSylvester.CheckedChanged
        ' Same pattern as the other holiday handlers. The checkbox and field names must match the
        ' pair used in the load routine.
        SetControlZustand(chkSylvester, txtSylvester)
    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Text in der Maske formatieren
    '----------------------------------------------------------------------------------------------------
    Private Sub TextFeld_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHldreiKoenige.Leave, _
txtRosenmontag.Leave, _
txtFaschingsdie.Leave, _
txtFronleich.Leave, _
txtMariaHimmel.Leave, _
txtReformationstag.Leave, _
txtAllerheil.Leave, _
txtBußuBet.Leave, _
txtHeiligabend.Leave, _
txtSylvester.Leave

        ' Any of the ten fields losing focus reformats all ten, not only the one the user left.
        ' This is cheap, and it keeps the layout the same everywhere.
        FelderFormatieren()

    End Sub

    '----------------------------------------------------------------------------------------------------
    ' Felder formatieren
    '----------------------------------------------------------------------------------------------------
    Private Sub FelderFormatieren()

        ' Each field's text passes through NZ and then through Format with "#,##0.00". For a
        ' numeric result of 1234.5, this gives two fixed decimals and thousands grouping, for
        ' example 1,234.50 under an English culture. The group and decimal signs come from the
        ' current culture.
        txtAllerheil.Text = Format(NZ(txtAllerheil.Text), "#,##0.00")
        txtBußuBet.Text = Format(NZ(txtBußuBet.Text), "#,##0.00")
        txtFaschingsdie.Text = Format(NZ(txtFaschingsdie.Text), "#,##0.00")
        txtFronleich.Text = Format(NZ(txtFronleich.Text), "#,##0.00")
        txtHeiligabend.Text = Format(NZ(txtHeiligabend.Text), "#,##0.00")
        txtHldreiKoenige.Text = Format(NZ(txtHldreiKoenige.Text), "#,##0.00")
        txtMariaHimmel.Text = Format(NZ(txtMariaHimmel.Text), "#,##0.00")
        txtReformationstag.Text = Format(NZ(txtReformationstag.Text), "#,##0.00")
        txtRosenmontag.Text = Format(NZ(txtRosenmontag.Text), "#,##0.00")
        ' Every field is written back even if its value did not change, so formatting also runs on
        ' disabled fields that hold the forced zero.
        txtSylvester.Text = Format(NZ(txtSylvester.Text), "#,##0.00")

    End Sub

#End Region

End Class
