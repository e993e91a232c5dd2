' Form for SMS settings: its buttons either test a login with the entered user name and password
' or request a connection log, each through a fresh AdrSMS object while a wait cursor shows.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Public Class AdrVorgabeSMS


    Private Sub btnVerbindungsnachweis_Click(sender As Object, e As EventArgs) Handles btnVerbindungsnachweis.Click
        Try
            Cursor = Cursors.WaitCursor

            Dim sms As New Quatero.Adressen.Allgemein.AdrSMS
            sms.VerbindungsLog()

        Catch ex As Exception
            Throw ex
        Finally
            ' Finally restores the default cursor even when the call throws.
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnTesten_Click(sender As Object, e As EventArgs) Handles btnTesten.Click
        Dim ret As String
        Try
            Cursor = Cursors.WaitCursor

            Dim sms As New Quatero.Adressen.Allgemein.AdrSMS
            ret = sms.LoginSoap(txtBenutzerName.Text, txtKennwort.Text)

        Catch ex As Exception
            Throw ex
        Finally
            Cursor = Cursors.Default
        End Try

        ' Reached only when LoginSoap returned, so ret holds its string result, which is shown as
        ' it is.
        MsgBox(ret, MsgBoxStyle.Information, "SMS senden")
    End Sub

    Private Sub AdrVorgabeSMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
