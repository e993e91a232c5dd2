' Lets the user set up the Velbefen link: the on/off flag, customer number and registration key,
' the number of automatic export days and how many years back projects are compared. On load, a
' stored VelbefenAktiv flag decides the link state. Without a stored flag, the link is off when
' the stored number or key is empty, and otherwise it follows a silent credential check.
' ConnectionPruefen checks the credentials against a SQL table or a SOAP registration service,
' chosen by the VelbefenWebservice setting, and shows result messages only when asked.
' VelbefenAktivUeberpruefen saves the checkbox and enables or disables every dependent control, so
' it runs at load and on each toggle.
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Vorgaben.Vorgabe

''' <summary>
''' Settings form for the Velbefen link. Most controls save themselves through their Vorgabe keys;
''' the handlers here cover the values that are not bound that way and the checkbox that switches
''' the link on or off.
''' </summary>
Public Class ZeitErfVelbefenEinstellungen
    ''' <summary>
    ''' The form keeps one provider for as long as it is open, and each web-service check gets its
    ''' registration client from it.
    ''' </summary>
    Dim objVelbefenServiceProvider As New ServiceProvider

    Private Sub AutmExpTageUPDWN_Leave(sender As System.Object, e As System.EventArgs) Handles AutmExpTageUPDWN.Leave

        ' The value is saved only when focus leaves the control, with 30 as the default, so
        ' changing it with the arrows alone writes nothing until the user moves on.
        VorgabeInt.SaveVorgabewert("ZF_AutmExpTageUPDWN", AutmExpTageUPDWN.Value, 30)

    End Sub

    Private Sub ZeitErfVelbefenEinstellungen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The empty default lets a flag that was never saved be told apart from a stored False.
        Dim strVelbefenAktiv As String = GetVorgabewert("VelbefenAktiv", "")
        Dim strVelbefenKdN As String = GetVorgabewert("VelbefenKdN")
        Dim strVelbefenRegSchluessel As String = GetVorgabewert("VelbefenRegSchluessel")

        ' There are three cases: a stored flag is used as is; with no flag, an empty number or key
        ' gives unchecked; otherwise the credential check decides.
        If strVelbefenAktiv = "" Then
            If strVelbefenKdN = "" Or strVelbefenRegSchluessel = "" Then
                cbVelbefenAktiv.Checked = False
            Else
                ' The check runs silently (False) so that opening the form shows no message, and
                ' it reads the text boxes rather than the two strings read above.
                cbVelbefenAktiv.Checked = ConnectionPruefen(False)
            End If
        Else
            cbVelbefenAktiv.Checked = CBool(strVelbefenAktiv)
        End If
        ' Called directly because assigning Checked its current value raises no CheckedChanged;
        ' this also saves the resolved flag.
        VelbefenAktivUeberpruefen()
        AutmExpTageUPDWN.Value = VorgabeInt.GetVorgabewert("ZF_AutmExpTageUPDWN", 30)
        ' NZ replaces a null registry value with 2. Assigning the value can raise ValueChanged,
        ' which writes the setting back and updates the labels.
        NUDJahreVergleich.Value = UtilInt.NZ(RegistryInt.GetSetting(RegistrySection.ZeitErfEXT, "AnzJahrVergleich", 2), 2)
    End Sub

    Private Sub txtRegSchluessel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRegSchluessel.KeyPress
        Dim intAsciiCode As Integer = Asc(e.KeyChar)

        Select Case intAsciiCode
            ' Lowercase letters are replaced by their capitals, so typing "k" enters "K".
            Case Asc("a") To Asc("z")
                'Zeichen in Großbuchstaben
                e.KeyChar = e.KeyChar.ToString.ToUpper
            ' Only capitals, digits, the hyphen and Backspace get through; spaces, umlauts and
            ' punctuation are blocked.
            Case Asc("A") To Asc("Z"), Asc("-"), Asc("0") To Asc("9")
                'Gültige Zeichen, nichts ändern
            Case Asc(vbBack)
                'Backspace
            Case Else
                'Alle anderen verhindern
                e.Handled = True

        End Select
    End Sub

    ''' <summary>
    ''' Text that arrives without key presses, such as a context-menu paste, skips the KeyPress
    ''' filter, so it is uppercased here before any comparison.
    ''' </summary>
    Private Sub txtRegSchluessel_Leave(sender As System.Object, e As System.EventArgs) Handles txtRegSchluessel.Leave
        txtRegSchluessel.Text = txtRegSchluessel.Text.ToUpper

    End Sub

    Private Sub btnKDPruefen_Click(sender As System.Object, e As System.EventArgs) Handles btnKDPruefen.Click
        ' The result is discarded: the button only reports through the message box and does not
        ' change the checkbox.
        ConnectionPruefen(True)
    End Sub

    ''' <summary>
    ''' Returns True only when the number and key match, and for the web service only when the
    ''' account is also active.
    ''' </summary>
    Private Function ConnectionPruefen(MsgBoxAusgeben As Boolean) As Boolean

        ' The web service is the default. The database is queried only when VelbefenWebservice
        ' holds something other than "1".
        If Quatero.Basis.Vorgaben.Vorgabe.GetVorgabewert("VelbefenWebservice", "1") <> "1" Then
            'DB-Verbindung
            Dim objVelbefenConnection As New ZeitErfVelbefenConnect
            Dim objVelbefenSqlConnection As SqlConnection = objVelbefenConnection.GetStartConnection
            Dim objVelbefenCommand As New SqlCommand

            Try
                Dim intKDNVorhanden As Integer = 0
                ' Opening happens inside Try, so an unreachable database returns False without any
                ' message, even when MsgBoxAusgeben is True.
                objVelbefenSqlConnection.Open()
                objVelbefenCommand.Connection = objVelbefenSqlConnection
                'Prüfen ob die Kundennummer und der Registrierungsschlüssel übereinstimmen
                objVelbefenCommand.CommandText = "SELECT COUNT(*) FROM Kundendaten WHERE KNr = @KDNR AND Schluessel = @Schluessel"
                ' The parameters stay on the command, so the second query below reuses @KDNR
                ' without adding it again.
                objVelbefenCommand.Parameters.AddWithValue("@KDNR", txtKdN.Text)
                objVelbefenCommand.Parameters.AddWithValue("@Schluessel", txtRegSchluessel.Text)
                intKDNVorhanden = objVelbefenCommand.ExecuteScalar
                ' Any count above zero is a match, so duplicate rows still pass.
                If intKDNVorhanden > 0 Then
                    If MsgBoxAusgeben = True Then
                        EvrovanMsgBox.Show("Ihre Kundennummer und Ihr Regestrierungsschlüssel stimmen überein.",
                                        EvrovanMsgBoxStyle.PictureInformation, "Gültige Logindaten")
                    End If
                    Return True
                End If
                'Prüfen ob die Kundennummer vorhanden ist
                objVelbefenCommand.CommandText = "SELECT COUNT(*) FROM Kundendaten WHERE KNr = @KDNR"
                Dim intKDNNummerVorhanden As Integer = 0
                intKDNNummerVorhanden = objVelbefenCommand.ExecuteScalar
                If intKDNNummerVorhanden > 0 Then
                    'Wenn die KDN vorhanden war, aber der Schlüssel nicht übereinstimmt
                    If MsgBoxAusgeben = True Then
                        EvrovanMsgBox.Show("Der Registrierungsschlüssel wurde falsch eingegeben!" & vbNewLine &
                                        "Stellen Sie sicher, dass der Schlüssel korrekt eingegeben wurde.",
                                        EvrovanMsgBoxStyle.PictureCritical, "Ungültiger Registrierungsschlüssel")
                    End If
                    Return False
                Else
                    If MsgBoxAusgeben = True Then
                        EvrovanMsgBox.Show("Ihre Kundennummer ist nicht vorhanden!" & vbNewLine &
                                        "Stellen Sie sicher, dass die Nummer korrekt eingegeben wurde.",
                                        EvrovanMsgBoxStyle.PictureCritical, "Ungültige Kundennummer")
                    End If
                    Return False
                End If
            Catch ex As Exception
                Return False
            Finally
                ' Finally also runs after each Return above, so the connection is closed on every
                ' path.
                If objVelbefenSqlConnection.State = ConnectionState.Open Then
                    objVelbefenSqlConnection.Close()
                End If
            End Try

        Else
            'WebService
            Try
                Dim objVelbefenKundenService As VelbefenRegService.KundenRegServiceSoapClient = objVelbefenServiceProvider.GetVelbefenRegClient
                ' The login object is passed as constructed, with no fields set here.
                Dim objVelbefenLogin As New VelbefenRegService.Login
                Dim objVelbefenAnwDaten As VelbefenRegService.Anwdaten = objVelbefenKundenService.GetKundenDaten(objVelbefenLogin, txtKdN.Text)
                ' The branches are tested in order, so inactivity is reported before a key
                ' mismatch. For example, with the key "AB-12" and Aktiv False, typing "AB-12" or
                ' "XY-99" both give "Konto inaktiv".
                If objVelbefenAnwDaten IsNot Nothing AndAlso objVelbefenAnwDaten.Key = txtRegSchluessel.Text AndAlso objVelbefenAnwDaten.Aktiv = True Then
                    If MsgBoxAusgeben Then
                        EvrovanMsgBox.Show("Ihre Kundennummer und Ihr Regestrierungsschlüssel sind gültig.",
                                        EvrovanMsgBoxStyle.PictureInformation, "Gültige Logindaten")
                    End If
                    Return True
                ElseIf objVelbefenAnwDaten IsNot Nothing AndAlso objVelbefenAnwDaten.Aktiv = False Then
                    If MsgBoxAusgeben Then
                        EvrovanMsgBox.Show("Diese Kundendaten sind nicht aktiv!",
                                        EvrovanMsgBoxStyle.PictureCritical, "Konto inaktiv")
                    End If
                    Return False
                ElseIf objVelbefenAnwDaten IsNot Nothing AndAlso objVelbefenAnwDaten.Key <> txtRegSchluessel.Text Then
                    'Wenn die KDN vorhanden war, aber der Schlüssel nicht übereinstimmt
                    If MsgBoxAusgeben = True Then
                        EvrovanMsgBox.Show("Der Registrierungsschlüssel wurde falsch eingegeben!" & vbNewLine &
                                        "Stellen Sie sicher, dass der Schlüssel korrekt eingegeben wurde.",
                                        EvrovanMsgBoxStyle.PictureCritical, "Ungültiger Registrierungsschlüssel")
                    End If
                    Return False
                Else
                    If MsgBoxAusgeben = True Then
                        EvrovanMsgBox.Show("Ihre Kundennummer ist nicht vorhanden!" & vbNewLine &
                                        "Stellen Sie sicher, dass die Nummer korrekt eingegeben wurde.",
                                        EvrovanMsgBoxStyle.PictureCritical, "Ungültige Kundennummer")
                    End If
                    Return False
                End If
            Catch ex As Exception
                ' Unlike the database branch, web errors are always shown, even during the silent
                ' check on load.
                MsgBox(ex.Message, , "WebFehler Prüfen")
                Return False
            End Try
        End If

    End Function

    Private Sub NUDJahrVergleich_ValueChanged(sender As Object, e As EventArgs) Handles NUDJahreVergleich.ValueChanged
        ' Picks the singular or plural wording: 1 gives "Jahr", any other value gives "Jahren".
        If NUDJahreVergleich.Value = 1 Then
            slblVergleichL1.Text = "Projekte von vor "
            slblVergleichL2.Text = "Jahr abgleichen."
        Else
            slblVergleichL1.Text = "Projekte von vor "
            slblVergleichL2.Text = "Jahren abgleichen"
        End If
        ' Saved on every change, including the change made by the assignment in the Load handler.
        RegistryInt.SaveSetting(RegistrySection.ZeitErfEXT, "AnzJahrVergleich", CInt(NUDJahreVergleich.Value), 2)
    End Sub

    Private Sub cbVergleichJahr_CheckedChanged(sender As Object, e As EventArgs) Handles cbVergleichJahr.CheckedChanged
        ' Only enables or disables the year comparison; this handler stores nothing.
        slblVergleichL1.Enabled = cbVergleichJahr.Checked
        slblVergleichL2.Enabled = cbVergleichJahr.Checked
        NUDJahreVergleich.Enabled = cbVergleichJahr.Checked
    End Sub

    Private Sub cbVelbefenAktiv_CheckedChanged(sender As Object, e As EventArgs) Handles cbVelbefenAktiv.CheckedChanged
        VelbefenAktivUeberpruefen()
    End Sub

    Private Sub VelbefenAktivUeberpruefen()
        ' Saved before the controls are switched, on every toggle and once on load.
        Vorgabe.SaveVorgabewert("VelbefenAktiv", cbVelbefenAktiv.Checked, False)
        Dim blnEnable As Boolean = cbVelbefenAktiv.Checked
        txtKdN.Enabled = blnEnable
        txtRegSchluessel.Enabled = blnEnable
        btnKDPruefen.Enabled = blnEnable
        AutomExportProjekt.Enabled = blnEnable
        AutomatischerExport.Enabled = blnEnable
        AutomatischerImport.Enabled = blnEnable
        gbVelbefenRegie.Enabled = blnEnable
        gbVelbefenProjekt.Enabled = blnEnable
        gbProjektdatenabgleich.Enabled = blnEnable
        ' The day count is enabled together with the other link controls, so it stays locked while
        ' the link is off.
        AutmExpTageUPDWN.Enabled = blnEnable
    End Sub

End Class
