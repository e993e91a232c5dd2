''' <summary>
''' Wires a small browser toolbar around a web browser control. One button sends the browser to a
''' fixed start page, and two buttons step back and forward through its history. Pressing Enter or
''' Tab in the address box navigates to whatever text the box holds.
''' </summary>
Public Class EvrovanWebBrowserCtrl
    Private Sub btnEvrovan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEvrovan.Click
        ctrlEvrovanWebBrowser.Navigate("www.vendor.example")
    End Sub

    Private Sub btnZurück_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZurück.Click
        ctrlEvrovanWebBrowser.GoBack()
    End Sub

    Private Sub btnRechts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRechts.Click
        ctrlEvrovanWebBrowser.GoForward()
    End Sub

    Private Sub tbxUrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxUrl.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ctrlEvrovanWebBrowser.Navigate(tbxUrl.Text)
        End If
    End Sub
End Class
