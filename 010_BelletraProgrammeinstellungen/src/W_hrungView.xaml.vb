' Code-behind for the currency view that asks WährungViewModel to save its grid when the control
' unloads or the main window closes, bringing the view back or cancelling the close when saving is
' refused.
Imports System.ComponentModel
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class WährungView
    Inherits VorgabeViewControl

    Public Sub New()
        InitializeComponent()
    End Sub
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        ' If saving fails the view is made current again, so the user returns to the data that
        ' blocked the save.
        If Not HandleSaveValues() Then
            MyBase.MainWindowModel.CurrentContentView = Me
        End If
    End Sub

#Region "EventHandler"
    Private Sub View_MainWindowClosing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.MainWindowClosing
        If Not HandleSaveValues() Then
            e.Cancel = True
        End If
    End Sub
#End Region

#Region "Functions"
    Private Function HandleSaveValues() As Boolean
        ' Returns True without saving when saving is switched off or the DataContext is not a
        ' WährungViewModel.
        If MyBase.VorgabeViewSaveValues AndAlso MyBase.DataContext IsNot Nothing Then
            Dim dataContext = TryCast(MyBase.DataContext, WährungViewModel)
            If dataContext IsNot Nothing Then
                Return dataContext.Unload_VorgabewerteSaveValues(Me.grdWährungen)
            End If
        End If
        Return True
    End Function

#End Region

End Class
