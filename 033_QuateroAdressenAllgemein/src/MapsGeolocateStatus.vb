''' <summary>
''' Status window that refuses to close until Fertig is set. A close attempt or the cancel button
''' only sets CancelClicked, which the caller polls to stop its work.
''' </summary>
Public Class MapsGeolocateStatus

    Public Property CancelClicked As Boolean
    Public Property Fertig As Boolean

    Private Sub MapsGeolocateStatus_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not Me.Fertig Then
            Me.CancelClicked = True
            e.Cancel = True
        End If
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.CancelClicked = True
    End Sub

End Class
