' Sends one mail over SMTP, with server, port, SSL, login and sender taken from the settings. When
' asked, TextBearbeiten first lets the user edit recipient, subject and text in a small dialog and
' hands the edited values back through ByRef. sendMailEdit then builds and sends the message and
' reports the outcome as a Boolean instead of throwing.
Imports System.Net.Mail
Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The program's own SMTP client (settings SMTPCLIENT_Server, _Port, _SSL, _Benutzer, _Passwort,
    ''' _Absender): sends a mail, after showing its text for editing when asked.
    ''' </summary>
    Public NotInheritable Class SMTPClient

        Private Sub New()
        End Sub

        Public Shared Function sendMailEdit(ByVal An As String, ByVal Betreff As String, ByVal Text As String, ByVal CC As String, ByVal BCC As String,
                                            ByVal Anhaenge As List(Of String), ByVal Bearbeiten As Boolean, ByVal MeldungAnzeigen As Boolean) As Boolean
            ' A cancelled dialog ends here with False before any mail is built. After OK, An,
            ' Betreff and Text hold the edited values.
            If Bearbeiten AndAlso Not TextBearbeiten(An, Betreff, Text) Then Return False
            Try
                ' The Using disposes the message, and with it the attachment files it opened. A
                ' malformed sender or recipient address already throws here and lands in the
                ' Catch.
                Using Mail As New MailMessage(VorgabeStr.GetVorgabewert("SMTPCLIENT_Absender", ""), An, Betreff, Text)
                    If Not String.IsNullOrEmpty(CC) Then Mail.CC.Add(CC)
                    If Not String.IsNullOrEmpty(BCC) Then Mail.Bcc.Add(BCC)
                    If Anhaenge IsNot Nothing Then Anhaenge.ForEach(Sub(Datei) Mail.Attachments.Add(New Attachment(Datei)))
                    ' Without settings this is localhost, port 25, no SSL and no login.
                    ' Credentials are set only when a user name is configured.
                    Using Client As New System.Net.Mail.SmtpClient(VorgabeStr.GetVorgabewert("SMTPCLIENT_Server", "localhost"), VorgabeInt.GetVorgabewert("SMTPCLIENT_Port", 25))
                        Client.EnableSsl = VorgabeBool.GetVorgabewert("SMTPCLIENT_SSL", False)
                        Dim Benutzer As String = VorgabeStr.GetVorgabewert("SMTPCLIENT_Benutzer", "")
                        If Benutzer <> "" Then Client.Credentials = New Net.NetworkCredential(Benutzer, VorgabeStr.GetVorgabewert("SMTPCLIENT_Passwort", ""))
                        Client.Send(Mail)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                ' Any failure becomes False, from address parsing through a missing attachment
                ' file to the SMTP exchange. The box appears only with MeldungAnzeigen.
                If MeldungAnzeigen Then MsgBox("Die E-Mail konnte nicht gesendet werden." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "E-Mail")
                Return False
            End Try
        End Function

        ''' <summary>Shows recipient, subject and text for editing; False when cancelled.</summary>
        Private Shared Function TextBearbeiten(ByRef An As String, ByRef Betreff As String, ByRef Text As String) As Boolean
            Using frm As New Form With {.Text = "E-Mail", .Size = New Size(520, 420), .StartPosition = FormStartPosition.CenterScreen}
                Dim txtText As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .Text = Text, .ScrollBars = ScrollBars.Vertical}
                Dim txtBetreff As New TextBox With {.Dock = DockStyle.Top, .Text = Betreff}
                Dim txtAn As New TextBox With {.Dock = DockStyle.Top, .Text = An}
                Dim btnSenden As New Button With {.Text = "Senden", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                ' The order matters for docking, because the last control added is docked first.
                ' So the button takes the bottom, the recipient box the top edge above the
                ' subject, and the text fills what is left.
                frm.Controls.AddRange({txtText, txtBetreff, txtAn, btnSenden})
                If frm.ShowDialog() <> DialogResult.OK Then Return False
                An = txtAn.Text : Betreff = txtBetreff.Text : Text = txtText.Text
                Return True
            End Using
        End Function

    End Class
End Namespace
