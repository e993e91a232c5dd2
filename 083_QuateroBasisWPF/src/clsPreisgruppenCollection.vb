' Loads every PreisGruppen row into an observable list of entity wrappers, and defines a generic
' collection that notifies WPF bindings of changes. The second class forwards adds and takes to an
' inner producer-consumer collection. After each successful change it posts a reset notification
' to the synchronization context captured when it was constructed.
Imports System.Collections.ObjectModel
Imports System.Collections.Concurrent
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Threading
Imports Quatero.Basis.DataSets

Public Class clsPreisgruppenCollection
    Inherits ObservableCollection(Of clsPreisgruppenEntity)

    ''' <summary>
    ''' Reads the full table once, at construction, through the table adapter; each entity keeps its
    ''' row, so later edits through an entity land in that DataTable.
    ''' </summary>
    Public Sub New()

        Dim objList = New tblPreisgruppenTableAdapters.PreisGruppenTableAdapter
        Dim objDataTable As tblPreisgruppen.PreisGruppenDataTable = objList.GetData()

        For Each R As tblPreisgruppen.PreisGruppenRow In objDataTable.Rows

            Me.Add(New clsPreisgruppenEntity(R))

        Next

    End Sub

End Class


<System.Diagnostics.DebuggerDisplay("Count={Count}")>
<System.Diagnostics.DebuggerTypeProxy(GetType(IProducerConsumerCollection_DebugView(Of )))>
Public Class ObservableConcurrentCollection(Of T)
    Inherits ProducerConsumerCollectionBase(Of T)
    Implements INotifyCollectionChanged, INotifyPropertyChanged

    Private ReadOnly _context As SynchronizationContext

    Public Sub New()
        Me.New(New ConcurrentQueue(Of T))
    End Sub

    Public Sub New(collection As IProducerConsumerCollection(Of T))
        MyBase.New(collection)
        ' Captured on the constructing thread, so notifications are delivered there no matter
        ' which thread adds or takes.
        _context = AsyncOperationManager.SynchronizationContext
    End Sub

    Public Event CollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs) Implements INotifyCollectionChanged.CollectionChanged
    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises Reset rather than Add or Remove because the posted callback runs later, when more
    ''' items may have changed; Reset makes listeners re-read everything.
    ''' </summary>
    Private Sub NotifyObserversOfChange()
        _context.Post(Sub(s)
                          RaiseEvent CollectionChanged(Me, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset))
                          RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Count"))
                      End Sub, Nothing)
    End Sub

    Protected Overrides Function TryAdd(item As T) As Boolean
        Dim result = MyBase.TryAdd(item)
        If result Then NotifyObserversOfChange()
        Return result
    End Function

    Protected Overrides Function TryTake(ByRef item As T) As Boolean
        Dim result = MyBase.TryTake(item)
        If result Then NotifyObserversOfChange()
        Return result
    End Function

    ''' <summary>
    ''' TryAdd and TryTake are Protected here, so these public wrappers let outside code reach them
    ''' and trigger the notification.
    ''' </summary>
    Public Function TryAddThreadSafe(ByVal item As T) As Boolean
        Return Me.TryAdd(item)
    End Function

    Public Function TryTakeThreadSafe(ByRef item As T) As Boolean
        Return Me.TryTake(item)
    End Function


End Class
