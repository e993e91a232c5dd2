''' <summary>
''' Sets the wait form's size to 125 by 101 pixels when it loads.
''' </summary>
Public Class Wait

    Private Sub Wait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Size = New System.Drawing.Size(125, 101)
        Catch ex As Exception

        End Try
    End Sub
End Class
