Imports System.ComponentModel
Imports System.Linq.Expressions

''' <summary>
''' Base of the view models: SetAndNotify sets a backing field and raises PropertyChanged for the
''' property named by the expression, only when the value really changes.
''' </summary>
Public Class ViewModelNotifyPropertyChanged
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SetAndNotify(Of T)(ByRef field As T, value As T, [property] As Expression(Of Func(Of T)))
        If EqualityComparer(Of T).Default.Equals(field, value) Then Return
        field = value
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(DirectCast([property].Body, MemberExpression).Member.Name))
    End Sub

End Class
