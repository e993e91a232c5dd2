''' <summary>
''' Settings view for the global volume discounts. When the control unloads, it first runs the base
''' unload logic. It then saves through its StaffelrabatteViewModel, which receives the grid, but
''' only if the base flag VorgabeViewSaveValues asks for a save. If that save returns False, the
''' view puts itself back as the main window's current content, so the user stays on the dialog.
''' When no save is requested or the DataContext is not that view model, it counts as success.
''' </summary>
Public Class StaffelrabatteView
    Inherits Schnittstellen.VorgabeViewControl

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        If HandleSaveValues() = False Then
            If Me.DataContext IsNot Nothing Then
                Dim StaffelrabatteVM As StaffelrabatteViewModel = TryCast(Me.DataContext, StaffelrabatteViewModel)
                If StaffelrabatteVM IsNot Nothing Then
                    ' To stay on Vorgaben DialogForm
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues = True AndAlso Me.DataContext IsNot Nothing Then
            Dim StaffelrabatteVM As StaffelrabatteViewModel = TryCast(Me.DataContext, StaffelrabatteViewModel)
            If StaffelrabatteVM IsNot Nothing Then
                Return StaffelrabatteVM.Unload_VorgabewerteSaveValues(grdStaffelrabatte)
            End If
        End If

        Return True
    End Function
End Class
