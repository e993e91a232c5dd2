' Handles edits on the address detail form's account and billing settings. It warns when an
' entered bookkeeping account number already belongs to another address. It turns percentage
' entries into fractions and writes them straight into the bound data row, and it checks routing
' and endpoint IDs when their fields are left. Changes of the receipt type are checked against the
' stored e-mail address and the SMS module, and the XRechnung variant combo and its checkbox are
' kept in step with each other.
Option Explicit On
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Partial Public Class AdrDetailsKonto
    Inherits Forms.EvrovanForm
    Implements IAdrDetailForm

#Region "Klassenvariablen"

#End Region

#Region "Events"
    ''' <summary>
    ''' An empty or blank entry skips the check. Single quotes in the number are doubled so the
    ''' value fits inside the quoted SQL literal.
    ''' </summary>
    Private Sub txtFiBuKonto_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles txtFiBuKonto.TextDurchEingabeGeaendert
        If Me.txtFiBuKonto.Text.Trim <> "" Then
            ' Prüfen ob FibuKontonummer bereits von anderem Kunden verwendet wurde
            Dim FibuKontonummerCount As Integer = UtilInt.NZ(Quatero.Basis.Datenbank.SQLConnect.DCount("FibuKontonummer", "Adressen", "FibuKontonummer='" & Me.txtFiBuKonto.Text.Replace("'", "''") & "'"), 0)
            If FibuKontonummerCount > 0 Then
                ' When at least one address already uses the number, the number of one of them is
                ' looked up, with NZ turning a missing result into 0. If that is the address being
                ' edited, no warning is shown.
                Dim FibuKontonummerExistentNummer As Integer = UtilInt.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("Nummer", "Adressen", "FibuKontonummer='" & Me.txtFiBuKonto.Text.Replace("'", "''") & "'"), 0)
                If FibuKontonummerExistentNummer <> Me.m_Adresse.Nummer Then
                    ' Answering No clears the field; answering Yes keeps the duplicate number.
                    If Quatero.Basis.Forms.EvrovanMsgBox.Show("Achtung, diese FibuKontonummer ist bereits beim Kunden " & FibuKontonummerExistentNummer.ToString & " vergeben. Soll Sie Trozdem verwendet werden.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Trozdem Verwenden", "Abbrechen") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Then
                        Me.txtFiBuKonto.Text = ""
                    End If
                End If

            End If

        End If
    End Sub
    ''' <summary>
    ''' Copies the account number held by m_Adresse into the field only when FibuKontoNummerVergeben
    ''' returns True; otherwise the field is left as it is.
    ''' </summary>
    Private Sub cmd_getFibuKontoNr_Click(sender As Object, e As EventArgs) Handles cmd_getFibuKontoNr.Click
        If Me.m_Adresse.FibuKontoNummerVergeben() = True Then
            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            Me.txtFiBuKonto.Text = Me.m_Adresse.FiBuKontonummer
        End If
    End Sub

    ''' <summary>
    ''' The visible field shows a percentage while the bound field holds a fraction. For example,
    ''' "15 %" becomes "15" after removing the sign and trimming, and 15 / 100 puts 0.15 into the
    ''' bound field. The validating handler is then called directly so the value reaches the data
    ''' row at once.
    ''' </summary>
    Private Sub txtRegieRabatt_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles txtRegieRabatt.TextDurchEingabeGeaendert
        Try
            Me.txtRegieRabatt_Binding.Text = Me.txtRegieRabatt.Text.Replace("%", "").Trim / 100
        Catch ex As Exception
            ' Text that cannot be converted to a number raises an exception in the division. The
            ' field is then reset to 0, which gives 0 in the bound field.
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Ungültige Eingabe, Text wird auf 0 gesetzt")
            Me.txtRegieRabatt.Text = "0"
            Me.txtRegieRabatt_Binding.Text = Me.txtRegieRabatt.Text.Replace("%", "").Trim / 100

        End Try
        ' letzt/neu eingegebenen Wert in die Datenquelle schreiben
        Me.TextBinding_Validating(txtRegieRabatt_Binding, New ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' Same conversion as for the discount field, applied to the cash discount rate.
    ''' </summary>
    Private Sub txtSkontoSatz_Regie_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles txtSkontoSatz_Regie.TextDurchEingabeGeaendert
        Try
            Me.txtSkontoSatz_Regie_Binding.Text = Me.txtSkontoSatz_Regie.Text.Replace("%", "").Trim / 100
        Catch ex As Exception
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Ungültige Eingabe, Text wird auf 0 gesetzt")
            Me.txtSkontoSatz_Regie.Text = "0"
            Me.txtSkontoSatz_Regie_Binding.Text = Me.txtSkontoSatz_Regie.Text.Replace("%", "").Trim / 100
        End Try
        ' letzt/neu eingegebenen Wert in die Datenquelle schreiben
        Me.TextBinding_Validating(txtSkontoSatz_Regie_Binding, New ComponentModel.CancelEventArgs)
    End Sub

    ''' <summary>
    ''' Writes the text of a bound field directly into the first row of the DataTable behind its
    ''' BindingSource, in the column named by its first binding. Read-only, disabled or unbound
    ''' fields are skipped. A source that is not a BindingSource over a DataTable with rows only
    ''' produces a debug message.
    ''' </summary>
    Private Sub TextBinding_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtRegieRabatt_Binding.Validating,
                                                                                                             txtSkontoSatz_Regie_Binding.Validating
        Dim vbTextBox = CType(sender, TextBox)
        If vbTextBox.Text IsNot Nothing Then
            If Not vbTextBox.ReadOnly Then
                If vbTextBox.Enabled Then
                    If vbTextBox.DataBindings.Count > 0 Then
                        Dim BS = TryCast(vbTextBox.DataBindings(0).DataSource, BindingSource)

                        If BS IsNot Nothing Then
                            Dim dt = TryCast(BS.DataSource, DataTable)
                            If dt IsNot Nothing Then
                                If dt.Rows.Count > 0 Then

                                    ' EndEdit runs before the write to commit pending edits, and
                                    ' again after it so the changed row is committed. Any error is
                                    ' only printed to the debug output, not shown to the user.
                                    Try
                                        ' Aktuell in der GUI eingegebene Daten nach DataTable sichern
                                        BS.EndEdit()
                                        ' Aktuell in der GUI eingegebene Daten nach DataTable sichern
                                        dt.Rows(0).Item(vbTextBox.DataBindings(0).BindingMemberInfo.BindingMember) = vbTextBox.Text
                                        ' Aktuell geänderte Zeile in Tabelle sichern
                                        BS.EndEdit()
                                        Debug.Print("BelletraTextBox.txtProzent_Validated Neuer Wert:" & UtilString.NZ(dt.Rows(0).Item(vbTextBox.DataBindings(0).BindingMemberInfo.BindingMember)))
                                    Catch ex As Exception
                                        Debug.Print("BelletraTextBox.txtProzent_Validated: " & vbTextBox.Name & " " & ex.Message)
                                    End Try
                                Else
                                    Debug.Print("BelletraTextBox.txtProzent_Validated: " & vbTextBox.Name & " DataTable enthält keine Zeilen")
                                End If
                            Else
                                Debug.Print("BelletraTextBox.txtProzent_Validated: " & vbTextBox.Name & " DataSource von BindingSource ist keine DataTable")
                            End If
                        Else
                            Debug.Print("BelletraTextBox.txtProzent_Validated: " & vbTextBox.Name & " DataSource ist kein BindingSource")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-evaluates the control states whenever the tiered discount switch changes.
    ''' </summary>
    Private Sub chkStaffelrabattAktiv_CheckedChanged(sender As Object, e As EventArgs) Handles chkStaffelrabattAktiv.CheckedChanged
        Me.SetControlStatus()
    End Sub

    ''' <summary>
    ''' Opens the global tiered discount editor modally; its result is not evaluated here.
    ''' </summary>
    Private Sub EditGlobaleStaffelrabatte_Click(sender As Object, e As EventArgs) Handles EditGlobaleStaffelrabatte.Click
        Dim dlg As New AdrDetailsGlobaleStaffelrabatte
        dlg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checked only when the field is left non-empty. An ID rejected by CheckLeitWegID is reported
    ''' with the reason it returns and then cleared.
    ''' </summary>
    Private Sub txt_LeitwegID_Leave(sender As Object, e As EventArgs) Handles txt_LeitwegID.Leave
        If Me.txt_LeitwegID.Text <> "" Then
            Dim result = Belletra.Export.UtilString.CheckLeitWegID(Me.txt_LeitwegID.Text, False)
            If result.ok = False Then
                MsgBox("Die LeitwegID ist nicht korrekt." & vbCrLf & vbCrLf & "Erkannter Grund:" & vbCrLf & result.Message)
                Me.txt_LeitwegID.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as for the routing ID, using CheckEndpointID.
    ''' </summary>
    Private Sub txt_EndpointID_Leave(sender As Object, e As EventArgs) Handles txt_EndpointID.Leave
        If Me.txt_EndpointID.Text <> "" Then
            Dim result = Belletra.Export.UtilString.CheckEndpointID(Me.txt_EndpointID.Text, False)
            If result.ok = False Then
                MsgBox("Die EndpointID ist nicht korrekt." & vbCrLf & vbCrLf & "Erkannter Grund:" & vbCrLf & result.Message)
                Me.txt_EndpointID.Text = ""
            End If
        End If
    End Sub

    Private Sub cmbBonArt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBonArt.SelectedIndexChanged

        ' Makes sure the address data, including the e-mail address, is loaded before it is tested
        ' below.
        If Not Me.m_Adresse.Datengeladen Then
            Me.m_Adresse.Nachlesen()
        End If

        ' Index 1 needs an e-mail address and index 2 needs the SMS module. Either warning only
        ' appears once m_DatenGeladen is True.
        If Me.cmbBonArt.SelectedIndex = 1 AndAlso UtilString.IsStringLeer(Me.m_Adresse.eMail) AndAlso m_DatenGeladen Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Achtung: Email-Adresse fehlt. Bitte vergessen sie nicht dem Kunden eine Email-Adresse zu hinterlegen", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "Email-Adresse fehlt")
        ElseIf Me.cmbBonArt.SelectedIndex = 2 AndAlso Not Variables.GlobalVar.SMS_Modul_Aktiv AndAlso m_DatenGeladen Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Achtung: SMS-Modul ist nicht aktiv. Eingabe wird rückgängig gemacht.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "SMS Modul nicht aktiv")
            ' Resetting to index 0 raises this handler again, but index 0 matches neither branch,
            ' so no further message appears.
            Me.cmbBonArt.SelectedIndex = 0
        End If
    End Sub

    Private Sub chkBeiRechnungImmerPdfErstellen_CheckedChanged(sender As Object, e As EventArgs) Handles chkBeiRechnungImmerPdfErstellen.CheckedChanged
        ' Unchecking is refused: the user is told, and the box is set back to checked.
        If Not chkBeiRechnungImmerPdfErstellen.Checked Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("PDF werden seit Juli 2021 immer mit erstellt. Das Deaktivieren ist nicht möglich.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation)
            chkBeiRechnungImmerPdfErstellen.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Variant 0 turns the checkbox off; any other value turns it on.
    ''' </summary>
    Private Sub cmb_XrechnungVariante_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_XrechnungVariante.SelectedValueChanged
        If CInt(cmb_XrechnungVariante.SelectedValue) = 0 Then
            check_ImmerXRechnung.Checked = False
        Else
            check_ImmerXRechnung.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checking the box while variant 0 is selected picks variant 1, and unchecking sets the
    ''' variant to 0. Each handler sets the other control, and once both agree the second event
    ''' changes nothing further. For example, checking the box sets the variant to 1, whose handler
    ''' sets Checked to True, which it already is.
    ''' </summary>
    Private Sub check_ImmerXRechnung_CheckedChanged(sender As Object, e As EventArgs) Handles check_ImmerXRechnung.CheckedChanged
        If check_ImmerXRechnung.Checked Then
            If CInt(cmb_XrechnungVariante.SelectedValue) = 0 Then
                cmb_XrechnungVariante.SelectedValue = 1
            End If
        Else
            cmb_XrechnungVariante.SelectedValue = 0
        End If
    End Sub

#End Region 'Events

End Class
