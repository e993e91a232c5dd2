' Settings form for the SMS service and the phone dial function. On load, it first marks the new
' SMS version active when both user name and password are empty. It then shows the switch-over
' button and its warning only while that setting is off, and enables the command-line field to
' match the selected dial option. The buttons test a login, show a connection log, or send a
' switch-over request that, on success, stores the setting and hides the button again.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class AdrVorgabeSMS

    Private Sub AdrVorgabeSMS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

            ' This must run before LoadUmstellButtonAnsicht, so that a value saved here already
            ' decides the button visibility.
            SetSMSDienst()
            LoadUmstellButtonAnsicht()
            SetTelefonWählfunktionStatus()
    End Sub

    Private Sub SetSMSDienst()

        If UtilString.IsStringLeer(txtBenutzerName.Text) AndAlso UtilString.IsStringLeer(txtKennwort.Text) Then
            ' -1 is the value VB uses for True. Only both fields empty leads here; one filled
            ' field leaves the setting unchanged.
            VorgabeInt.SaveVorgabewert("SMSVersion2Aktiv", -1)
        End If
    End Sub

    Private Sub LoadUmstellButtonAnsicht()

        btnUmstellung.Visible = Not VorgabeBool.GetVorgabewert("SMSVersion2Aktiv", False)
        ' The warning label always follows the button, so both are hidden once the setting is on.
        lblUmstellungAchtung.Visible = btnUmstellung.Visible
    End Sub

    Private Sub btnVerbindungsnachweis_Click(sender As System.Object, e As System.EventArgs) Handles btnVerbindungsnachweis.Click

        Try

            Me.Cursor = Cursors.WaitCursor

            Dim oSMS As New Quatero.Adressen.Allgemein.AdrSMS
            oSMS.VerbindungsLog()

        Catch ex As Exception

            Throw ex

        Finally

            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub btnTesten_Click(sender As System.Object, e As System.EventArgs) Handles btnTesten.Click

        Dim sRsult As String

        Try

            Me.Cursor = Cursors.WaitCursor

            Dim oSMS As New Quatero.Adressen.Allgemein.AdrSMS
            sRsult = oSMS.LoginSoap(txtBenutzerName.Text, txtKennwort.Text)

        Catch ex As Exception

            Throw ex

        Finally

            Me.Cursor = Cursors.Default
        End Try

        ' Reached only when LoginSoap returned; an exception is rethrown in the Catch block and
        ' skips this message.
        MsgBox(sRsult, MsgBoxStyle.Information, "SMS senden")
    End Sub

    Private Sub btnUmstellung_Click(sender As System.Object, e As System.EventArgs) Handles btnUmstellung.Click

        Dim oResult As Quatero.Adressen.Allgemein.AdrSMS.SMSSendResult

        Try

            Me.Cursor = Cursors.WaitCursor

            Dim oSMS As New Quatero.Adressen.Allgemein.AdrSMS
            oResult = oSMS.SendUmstellungsAntrag()

            If Not oResult.SendenOK Then
                MsgBox("Beim Antrag senden gab es Probleme. " & vbCrLf & oResult.MsgText, MsgBoxStyle.Exclamation, "Achtung")
                ' Exit Sub still runs the Finally block, so the cursor is reset, but the setting
                ' below is not saved.
                Exit Sub
            End If

        Catch ex As Exception

            Throw ex

        Finally

            Me.Cursor = Cursors.Default
        End Try

        VorgabeInt.SaveVorgabewert("SMSVersion2Aktiv", -1)

        MsgBox("Ihr Antrag zur Umstellung auf den neuen SMS Dienst wird innerhalb von 24 Stunden des nächsten Werktags bearbeitet." + vbCrLf +
               "Während diesem Zeitraum können Sie keine SMS verschicken!" + vbCrLf + vbCrLf +
               "Falls Sie noch Fragen haben können Sie sich mit dem Quatero Support in Verbindung setzen.", MsgBoxStyle.Information, "Antrag erfolgreich versendet")

        ' Re-reads the setting just saved, hiding the button and its warning label.
        LoadUmstellButtonAnsicht()
    End Sub

    Private Sub TelefonRadioButton_Click(sender As System.Object, e As System.EventArgs) Handles radCmd.Click, radTAPI.Click

        SetTelefonWählfunktionStatus()
    End Sub

    Private Sub SetTelefonWählfunktionStatus()


        ' A value of 0 disables the command-line field; any other value enables it.
        If grpWahlfunktion.VorgabeSelectedValue = 0 Then
            txtCommandLineBefehl.Enabled = False
        Else
            txtCommandLineBefehl.Enabled = True
        End If

    End Sub
End Class
