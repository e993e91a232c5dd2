''' <summary>
''' The delay timer of the basket: once it runs out the basket grid is read again.
''' </summary>
Partial Public Class Artikel_Suchen

    ''' <summary>
    ''' Raised on a pool thread: stops the timer and refreshes the basket on the window's thread.
    ''' </summary>
    Private Sub WarenTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        WarenTimer.Enabled = False
        If Me.IsDisposed OrElse Not Me.IsHandleCreated Then Exit Sub
        Me.BeginInvoke(New MethodInvoker(AddressOf grdArtikelWarenkorbSetzen))
    End Sub

End Class
