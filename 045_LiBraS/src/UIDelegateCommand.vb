' Adapts a pair of delegates to WPF's ICommand, so one class serves every bindable action.
Imports System.Windows.Input

Public Class UiDelegateCommand : Implements ICommand

    Private ReadOnly _canExexute As Predicate(Of Object)

    Private ReadOnly _Execute As Action(Of Object)

    Public Function CanExecute(parameter As Object) As Boolean Implements System.Windows.Input.ICommand.CanExecute
        ' Without a predicate the command is always enabled, which is what the single-argument
        ' constructor gives.
        If _canExexute Is Nothing Then
            Return True

        End If
        Return _canExexute(parameter)

    End Function

    Public Event CanExecuteChanged(ByVal sender As Object, ByVal e As EventArgs) Implements ICommand.CanExecuteChanged

    Public Sub Execute(parameter As Object) Implements ICommand.Execute

        _Execute(parameter)

    End Sub

    ''' <summary>
    ''' Nothing raises this automatically. The owner calls it when the predicate's inputs change, so
    ''' bound controls query CanExecute again.
    ''' </summary>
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
