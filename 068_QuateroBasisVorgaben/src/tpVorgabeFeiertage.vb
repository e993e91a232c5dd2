' Each of ten holiday checkboxes is paired with a numeric text field. A checked box forces its
' field to zero and disables it, while an unchecked box enables the field and gives it focus. Load
' brings every pair into line once and then formats all fields. Each checkbox change re-syncs only
' its own pair. Leaving any field reformats all ten fields.
Imports Quatero.Basis.Datentypen

Public Class tpVorgabeFeiertage
    ''' <summary>
    ''' Syncing every pair at load makes the enabled state match the checkbox values the form starts
    ''' with. Because each unchecked pair calls Focus in turn, the last unchecked pair in this order
    ''' is the one that keeps focus.
    ''' </summary>
    Private Sub tpVorgabeFeiertage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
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

        ' This runs after the sync, so the zeros written into checked fields are shown in the same
        ' number format as the others.
        FelderFormatieren()
    End Sub

    ''' <summary>
    ''' This method does the whole job for each pair, so a new holiday needs a checkbox, a field, a
    ''' line in Load and its own CheckedChanged handler.
    ''' </summary>
    Private Sub SetControlZustand(ByVal chkBox As CheckBox, ByVal txtFeld As VorgabeTextBox)
        If chkBox.Checked = True Then
            ' The integer becomes the text "0". When this is reached from a CheckedChanged
            ' handler, the field keeps that unformatted text until a Leave event or the next Load
            ' reformats it.
            txtFeld.Text = 0
            txtFeld.Enabled = False
        Else
            txtFeld.Enabled = True
            txtFeld.Focus()
        End If
    End Sub

    Private Sub chkHldKoenige_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHldKoenige.CheckedChanged
        SetControlZustand(chkHldKoenige, txtHldreiKoenige)
    End Sub
    Private Sub chkRosenmontag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRosenmontag.CheckedChanged
        SetControlZustand(chkRosenmontag, txtRosenmontag)
    End Sub
    Private Sub chkFaschingsdie_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFaschingsdie.CheckedChanged
        SetControlZustand(chkFaschingsdie, txtFaschingsdie)
    End Sub
    Private Sub chkFonleich_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFonleich.CheckedChanged
        SetControlZustand(chkFonleich, txtFronleich)
    End Sub
    Private Sub chkMariaHimmel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMariaHimmel.CheckedChanged
        SetControlZustand(chkMariaHimmel, txtMariaHimmel)
    End Sub
    Private Sub chkReformationstag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReformationstag.CheckedChanged
        SetControlZustand(chkReformationstag, txtReformationstag)
    End Sub
    Private Sub chkAllerheiligen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllerheiligen.CheckedChanged
        SetControlZustand(chkAllerheiligen, txtAllerheil)
    End Sub
    Private Sub chkBußuBettag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBußuBettag.CheckedChanged
        SetControlZustand(chkBußuBettag, txtBußuBet)
    End Sub
    Private Sub chkHeiligabend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHeiligabend.CheckedChanged
        SetControlZustand(chkHeiligabend, txtHeiligabend)
    End Sub
    Private Sub chkSylvester_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSylvester.CheckedChanged
        SetControlZustand(chkSylvester, txtSylvester)
    End Sub

    ''' <summary>
    ''' One handler serves all ten fields, and it reformats every field rather than only the sender.
    ''' </summary>
    Private Sub TextFeld_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAllerheil.Leave, txtBußuBet.Leave, txtFaschingsdie.Leave, txtFronleich.Leave, txtHeiligabend.Leave, txtHldreiKoenige.Leave, txtMariaHimmel.Leave, txtReformationstag.Leave, txtRosenmontag.Leave, txtSylvester.Leave
        FelderFormatieren()
    End Sub

    ''' <summary>
    ''' Each text goes through UtilDouble.NZ and is then formatted with grouping and two decimals.
    ''' For example, 1234.5 becomes "1,234.50", with the separators taken from the current culture.
    ''' </summary>
    Private Sub FelderFormatieren()
        txtAllerheil.Text = Format(UtilDouble.NZ(txtAllerheil.Text), "#,##0.00")
        txtBußuBet.Text = Format(UtilDouble.NZ(txtBußuBet.Text), "#,##0.00")
        txtFaschingsdie.Text = Format(UtilDouble.NZ(txtFaschingsdie.Text), "#,##0.00")
        txtFronleich.Text = Format(UtilDouble.NZ(txtFronleich.Text), "#,##0.00")
        txtHeiligabend.Text = Format(UtilDouble.NZ(txtHeiligabend.Text), "#,##0.00")
        txtHldreiKoenige.Text = Format(UtilDouble.NZ(txtHldreiKoenige.Text), "#,##0.00")
        txtMariaHimmel.Text = Format(UtilDouble.NZ(txtMariaHimmel.Text), "#,##0.00")
        txtReformationstag.Text = Format(UtilDouble.NZ(txtReformationstag.Text), "#,##0.00")
        txtRosenmontag.Text = Format(UtilDouble.NZ(txtRosenmontag.Text), "#,##0.00")
        txtSylvester.Text = Format(UtilDouble.NZ(txtSylvester.Text), "#,##0.00")
    End Sub
End Class
