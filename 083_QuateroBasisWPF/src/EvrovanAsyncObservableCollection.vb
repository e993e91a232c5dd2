Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Threading

Public Class EvrovanAsyncObservableCollection(Of T)
    Inherits ObservableCollection(Of T)

    Private _synchronizationContext As SynchronizationContext

    Public Sub New()
        _synchronizationContext = SynchronizationContext.Current
    End Sub

    Public Sub New(ByVal list As IEnumerable(Of T))
        MyBase.New(list)
        _synchronizationContext = SynchronizationContext.Current
    End Sub

    Protected Overrides Sub OnCollectionChanged(ByVal e As NotifyCollectionChangedEventArgs)
        If SynchronizationContext.Current Is _synchronizationContext Then
            ' Execute the CollectionChanged event on the current thread
            RaiseCollectionChanged(e)
        Else
            ' Raises the CollectionChanged event on the creator thread
            _synchronizationContext.Send(AddressOf RaiseCollectionChanged, e)
        End If
    End Sub

    Private Sub RaiseCollectionChanged(ByVal param As Object)
        MyBase.OnCollectionChanged(DirectCast(param, NotifyCollectionChangedEventArgs))
    End Sub

    Protected Overrides Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
        If SynchronizationContext.Current Is _synchronizationContext Then
            ' Execute the PropertyChanged event on the current thread
            RaisePropertyChanged(e)
        Else
            ' Raises the PropertyChanged event on the creator thread
            _synchronizationContext.Send(AddressOf RaisePropertyChanged, e)
        End If
    End Sub

    Private Sub RaisePropertyChanged(ByVal param As Object)
        MyBase.OnPropertyChanged(DirectCast(param, PropertyChangedEventArgs))
    End Sub

End Class
