Namespace Global.Belletra.Basis
    Partial Public Class FortschrittAnzeige
        ''' <summary>Draws the window now, while the caller's work still holds the UI thread.</summary>
        Public Sub UpdateUI()
            Refresh()
            Application.DoEvents()
        End Sub
    End Class
End Namespace
