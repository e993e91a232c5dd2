' When the program design view unloads, it may save the default values first. If saving is enabled
' and the view model reports failure, the view is set back as the main window's current content.
Imports System.Windows
Imports System.Windows.Controls

Public Class ProgrammdesignView

    Protected Overrides Sub UnloadControl(ByVal sender As Object, ByVal e As System.EventArgs)

        MyBase.UnloadControl(sender, e)

        If Not HandleSaveValues() Then
            If Not DataContext Is Nothing Then
                Dim localViewModel = TryCast(DataContext, ProgrammdesignViewModel)
                If Not localViewModel Is Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If

    End Sub

    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues Then
            If Not DataContext Is Nothing Then
                Dim localViewModel = TryCast(DataContext, ProgrammdesignViewModel)
                If Not localViewModel Is Nothing Then
                    Return localViewModel.Unload_VorgabewerteSaveValues
                End If
            End If
        End If
        ' No save was requested or no view model is present, so unloading counts as successful.
        Return True
    End Function

End Class
