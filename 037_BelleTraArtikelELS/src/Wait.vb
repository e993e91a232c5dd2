''' <summary>
''' Wait form that fixes its size at 99 by 85 pixels on load.
''' </summary>
Public Class Wait

    Private Sub Wait_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Size = New Size(99, 85)
    End Sub

End Class
