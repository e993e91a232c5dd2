' Handles the supplier panel's events: moving to neighbouring detail nodes, opening dialogs and
' the order section, and keeping shown controls and hidden bound boxes in step. Shipping condition
' and discount live in bound text boxes (txt_Versandbedingung_Binding, txt_Rabatt_Binding) that
' the option buttons and the percent box translate to and from. The order times go between time
' pickers and hh:mm text boxes in both directions. Combo choices are written to the address row at
' once by AuswahlSchreiben.
Imports Quatero.Basis.Datentypen

Partial Public Class AdrDetailsLieferant

    ''' <summary>VersandBedingung of the supplier as the three option buttons show it.</summary>
    Private Enum Versandbedingung
        ''' <summary>
        ''' These are the numbers stored in the bound box; BedingungAnzeigen and
        ''' Bedingung_CheckedChanged convert between them and the buttons.
        ''' </summary>
        Nix = 0
        Remission = 1
        Kommission = 2
    End Enum

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Prev and next move to the neighbouring nodes of the address tree; nothing happens
        ' without a main form or tree.
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.Hyperlinks)
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then m_MainForm.AdrBaum.SelectAnlegenNode(AdrBaum.AdressDetail.GrossesAdressFeld)
    End Sub

    ''' <summary>The times at which orders are sent to this supplier.</summary>
    Private Sub btnZeitenEintragen_Click(sender As Object, e As EventArgs) Handles btnZeitenEintragen.Click
        Using frm As New AdrDetailsLieferant_SendeZeiten(m_Adresse.Nummer)
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>Invoices and orders of the supplier are entered in its order section.</summary>
    Private Sub BestellungenZeigen(sender As Object, e As EventArgs) Handles btn_RechnungenErfassen.Click, cmd_Bestellvorgaenge.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then m_MainForm.AdrBaum.ShowDetailForm(m_Adresse.Nummer, AdrBaum.AdressDetail.Bestellungen)
    End Sub

    ''' <summary>The type decides which distributors and publisher groups can be chosen; both lists are read again.</summary>
    Private Sub cmbLieferantTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLieferantTyp.SelectedIndexChanged
        ' Skipped while the main form's address source has no data.
        If m_MainForm Is Nothing OrElse m_MainForm.bsAdr.DataSource Is Nothing Then Return
        ReloadAuslieferungDataSource()
        ReloadZusammenschlussDataSource()
    End Sub

    ''' <summary>When editing begins the list is read again, so addresses made meanwhile appear.</summary>
    Private Sub cmbAuslieferung_EnabledChanged(sender As Object, e As EventArgs) Handles cmbAuslieferung.EnabledChanged
        ' Only a change to enabled reloads the list; the delete button is enabled and disabled
        ' along with the combo.
        If cmbAuslieferung.Enabled AndAlso m_MainForm IsNot Nothing Then ReloadAuslieferungDataSource()
        cmdLoschenAuslieferung.Enabled = cmbAuslieferung.Enabled
    End Sub

    Private Sub cmbZusammenschluss_EnabledChanged(sender As Object, e As EventArgs) Handles cmbZusammenschluss.EnabledChanged
        If cmbZusammenschluss.Enabled AndAlso m_MainForm IsNot Nothing Then ReloadZusammenschlussDataSource()
        cmdLoschenZusammenschluss.Enabled = cmbZusammenschluss.Enabled
    End Sub

    ''' <summary>A choice is written to the address at once.</summary>
    Private Sub AuswahlSchreiben(sender As Object, e As EventArgs) Handles cmbAuslieferung.SelectionChangeCommitted, cmbZusammenschluss.SelectionChangeCommitted, cmb_BAG.SelectedIndexChanged
        ' Writes every binding of the control at once, without waiting for validation when focus
        ' leaves.
        For Each b As Binding In CType(sender, Control).DataBindings
            b.WriteValue()
        Next
    End Sub

    Private Sub cmdLoschenAuslieferung_Click(sender As Object, e As EventArgs) Handles cmdLoschenAuslieferung.Click
        ' Value 0 clears the link. Setting SelectedValue in code does not raise
        ' SelectionChangeCommitted, so the write is called directly.
        cmbAuslieferung.SelectedValue = 0
        AuswahlSchreiben(cmbAuslieferung, e)
    End Sub

    Private Sub cmdLoschenZusammenschluss_Click(sender As Object, e As EventArgs) Handles cmdLoschenZusammenschluss.Click
        cmbZusammenschluss.SelectedValue = 0
        AuswahlSchreiben(cmbZusammenschluss, e)
    End Sub

    ''' <summary>A supplier with a wholesaler profile is a wholesaler.</summary>
    Private Sub cmbBarsortimentProfil_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBarsortimentProfil.SelectedIndexChanged
        check_isBarsortiment.Checked = UtilInt.NZ(cmbBarsortimentProfil.SelectedValue) <> Belletra.Basis.AdressEnums.eBarsortimentProfil.Keines
    End Sub

    Private Sub Bedingung_CheckedChanged(sender As Object, e As EventArgs) Handles radio_Bedingung_Nix.CheckedChanged, radio_Bedingung_Remission.CheckedChanged, radio_Bedingung_Kommission.CheckedChanged
        Dim Knopf = CType(sender, RadioButton)
        ' Unchecking the previous button also raises this event; only the newly checked one
        ' writes.
        If Not Knopf.Checked Then Return
        Dim Wert As Versandbedingung = If(Knopf Is radio_Bedingung_Remission, Versandbedingung.Remission, If(Knopf Is radio_Bedingung_Kommission, Versandbedingung.Kommission, Versandbedingung.Nix))
        ' The bound box gets the number as text: the Kommission button gives "2".
        txt_Versandbedingung_Binding.Text = CStr(CInt(Wert))
    End Sub

    ''' <summary>Shows the stored VersandBedingung on the option buttons.</summary>
    Private Sub BedingungAnzeigen()
        ' Any stored value other than 1 or 2 checks Nix. Checking a button here raises
        ' Bedingung_CheckedChanged, which writes the same value back.
        Select Case CType(UtilInt.NZ(txt_Versandbedingung_Binding.Text), Versandbedingung)
            Case Versandbedingung.Remission : radio_Bedingung_Remission.Checked = True
            Case Versandbedingung.Kommission : radio_Bedingung_Kommission.Checked = True
            Case Else : radio_Bedingung_Nix.Checked = True
        End Select
    End Sub

    ''' <summary>The discount is typed in percent and stored as a fraction: 5 gives 0.05.</summary>
    Private Sub txt_Rabatt_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles txt_Rabatt.TextDurchEingabeGeaendert
        Dim Prozent As Double
        ' The percent sign and spaces are removed, so "5 %" parses as 5 in the current culture;
        ' text that is no number becomes 0 in both boxes.
        If Not Double.TryParse(txt_Rabatt.Text.Replace("%", "").Trim, Prozent) Then Prozent = 0 : txt_Rabatt.Text = "0"
        txt_Rabatt_Binding.Text = CStr(Prozent / 100)
        ' Calling the Validating handler writes the fraction to the address without waiting for
        ' focus to leave the hidden box.
        txt_Rabatt_Binding_Validating(txt_Rabatt_Binding, New ComponentModel.CancelEventArgs)
    End Sub

    Private Sub txt_Rabatt_Binding_Validating(sender As Object, e As ComponentModel.CancelEventArgs) Handles txt_Rabatt_Binding.Validating
        For Each b As Binding In txt_Rabatt_Binding.DataBindings
            b.WriteValue()
        Next
    End Sub

    ''' <summary>The order times are picked in the time pickers and shown as hh:mm.</summary>
    Private Sub dtp_AutoBestellung_ZeitSA_ValueChanged(sender As Object, e As EventArgs) Handles dtp_AutoBestellung_ZeitSA.ValueChanged
        ' HH is the 24-hour clock, so 14:05 stays 14:05.
        txt_ZeitSA.Text = dtp_AutoBestellung_ZeitSA.Value.ToString("HH:mm")
    End Sub

    Private Sub dtp_AutoBestellung_ZeitWoche_ValueChanged(sender As Object, e As EventArgs) Handles dtp_AutoBestellung_ZeitWoche.ValueChanged
        txt_ZeitWoche.Text = dtp_AutoBestellung_ZeitWoche.Value.ToString("HH:mm")
    End Sub

    ''' <summary>A typed time (hh:mm) goes to the picker.</summary>
    Private Sub txt_ZeitSA_TextChanged(sender As Object, e As EventArgs) Handles txt_ZeitSA.TextChanged
        Dim Zeit As TimeSpan
        ' The TimeOfDay check ends the loop between picker and text box: the picker's ValueChanged
        ' rewrites the text, which parses to the same time and changes nothing. The picker gets
        ' today's date; only its time counts.
        If TimeSpan.TryParse(txt_ZeitSA.Text, Zeit) AndAlso dtp_AutoBestellung_ZeitSA.Value.TimeOfDay <> Zeit Then dtp_AutoBestellung_ZeitSA.Value = Today.Add(Zeit)
    End Sub

    Private Sub txt_ZeitWoche_TextChanged(sender As Object, e As EventArgs) Handles txt_ZeitWoche.TextChanged
        Dim Zeit As TimeSpan
        If TimeSpan.TryParse(txt_ZeitWoche.Text, Zeit) AndAlso dtp_AutoBestellung_ZeitWoche.Value.TimeOfDay <> Zeit Then dtp_AutoBestellung_ZeitWoche.Value = Today.Add(Zeit)
    End Sub

End Class
