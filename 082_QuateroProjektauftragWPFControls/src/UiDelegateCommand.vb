' Exposes an optional can-execute predicate and a required execute action to WPF as an ICommand.
' Without a predicate, CanExecute returns true. Bound controls re-query CanExecute only when a
' caller invokes RaiseCanExecuteChanged, because nothing here raises it automatically.
Imports System.Windows.Input

''' <summary>
''' Class for binding delegates to the Commands property
''' </summary>
Public Class UiDelegateCommand
    Implements ICommand

    Sub New(CanExecute As Predicate(Of Object), Execute As Action(Of Object))
        _canExexute = CanExecute
        _Execute = Execute
    End Sub

    Sub New(Execute As Action(Of Object))
        ' Passes Nothing as the predicate, so this command can always execute.
        Me.New(Nothing, Execute)
    End Sub



    Private ReadOnly _canExexute As Predicate(Of Object)
    Private ReadOnly _Execute As Action(Of Object)

    Public Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged

    Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
        If _canExexute Is Nothing Then Return True
        Return _canExexute.Invoke(parameter)
    End Function

    Public Sub Execute(parameter As Object) Implements ICommand.Execute
        _Execute.Invoke(parameter)
    End Sub

    Public Sub RaiseCanExecuteChanged()
        RaiseEvent CanExecuteChanged(Me, EventArgs.Empty)
    End Sub

End Class
