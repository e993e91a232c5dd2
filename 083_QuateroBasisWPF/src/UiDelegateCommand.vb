' Adapts two delegates to ICommand: Execute forwards its parameter to the action, and CanExecute
' asks the predicate or answers True when none was given. CanExecuteChanged fires only when the
' owner calls RaiseCanExecuteChanged, so bound controls re-query availability only then.
Imports System.Windows.Input

Public Class UiDelegateCommand
    Implements ICommand

    Private ReadOnly _canExexute As Predicate(Of Object)
    Private ReadOnly _Execute As Action(Of Object)

    Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
        If _canExexute Is Nothing Then
            Return True
        End If

        Return _canExexute(parameter)
    End Function

    Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

    Public Sub Execute(parameter As Object) Implements ICommand.Execute
        _Execute(parameter)
    End Sub

    Public Sub RaiseCanExecuteChanged()
        RaiseEvent CanExecuteChanged(Me, EventArgs.Empty)
    End Sub

    Public Sub New(CanExecute As Predicate(Of Object), Execute As Action(Of Object))
        _canExexute = CanExecute
        _Execute = Execute
    End Sub

    Public Sub New(Execute As Action(Of Object))
        Me.New(Nothing, Execute)
    End Sub
End Class
