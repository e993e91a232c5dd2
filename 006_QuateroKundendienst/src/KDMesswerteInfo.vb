''' <summary>
''' Closes the window when the OK button is clicked; the empty load handler does nothing.
''' </summary>
Public Class KDMesswerteInfo

    Private Sub KDMesswerteInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
