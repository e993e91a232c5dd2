Imports System.ComponentModel
Imports System.Linq.Expressions
Imports System.Runtime.CompilerServices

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

    ''' <summary>The same for callers that name the property as text, or leave the name to the compiler.</summary>
    Protected Overridable Sub SetAndNotify(Of T)(ByRef field As T, value As T, <CallerMemberName> Optional propertyName As String = Nothing)
        If EqualityComparer(Of T).Default.Equals(field, value) Then Return
        field = value
        RaisePropertyChanged(propertyName)
    End Sub

    ''' <summary>Raises PropertyChanged for the property named by the expression.</summary>
    Protected Sub Notify(Of T)([property] As Expression(Of Func(Of T)))
        RaisePropertyChanged(DirectCast([property].Body, MemberExpression).Member.Name)
    End Sub

    Protected Sub RaisePropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

End Class
