' Code-behind for the saying-of-the-day grid: on unload it has its view model save grdSpruch, and
' if that save returns False it becomes the main window's current content again.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class SpruchDesTagesView
    Inherits VorgabeViewControl

    Private obj As SqlConnectResult

    Protected Overrides Sub UnloadControl(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If Not HandleSaveValues() Then
            Dim VM = TryCast(DataContext, SpruchDesTagesViewModel)
            If VM IsNot Nothing Then
                MainWindowModel.CurrentContentView = Me
            End If
        End If
    End Sub


    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues AndAlso DataContext IsNot Nothing Then
            Dim VM = TryCast(DataContext, SpruchDesTagesViewModel)
            If VM IsNot Nothing Then
                Return VM.Unload_VorgabewerteSaveValues(grdSpruch)
            End If
        End If
        ' Returning True when saving is switched off or no SpruchDesTagesViewModel is bound lets
        ' the unload go ahead.
        Return True
    End Function

End Class
