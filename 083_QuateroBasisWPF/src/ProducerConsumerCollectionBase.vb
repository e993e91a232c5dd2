' Forwards every member of IProducerConsumerCollection to the collection handed to the
' constructor. The interface's TryAdd and TryTake are implemented privately and call the protected
' overridable TryAdd and TryTake, so a derived class can step in when items are added or taken.
' Counting, copying and enumerating still read the wrapped collection directly. The wrapper
' reports itself as not synchronized and offers no sync root, so callers must coordinate threads
' by other means.
Imports System.Collections.Concurrent

''' <summary>
''' Base of a producer/consumer collection that wraps another one (by default a queue) and hands
''' every call on to it; derived classes hook TryAdd and TryTake.
''' </summary>
Public MustInherit Class ProducerConsumerCollectionBase(Of T)
    Implements IProducerConsumerCollection(Of T)

    ''' <summary>
    ''' This is set once in the constructor and never replaced, so every forwarded call works on the
    ''' same store.
    ''' </summary>
    Private ReadOnly _contained As IProducerConsumerCollection(Of T)

    Protected Sub New(contained As IProducerConsumerCollection(Of T))
        ' The check is made here because every member uses the field without testing it for
        ' Nothing.
        If contained Is Nothing Then Throw New ArgumentNullException(NameOf(contained))
        _contained = contained
    End Sub

    Protected Overridable Function TryAdd(item As T) As Boolean
        Return _contained.TryAdd(item)
    End Function

    Protected Overridable Function TryTake(ByRef item As T) As Boolean
        Return _contained.TryTake(item)
    End Function

    ''' <summary>
    ''' A call to TryAdd through the interface lands here, so it reaches a derived override.
    ''' </summary>
    Private Function TryAddItem(item As T) As Boolean Implements IProducerConsumerCollection(Of T).TryAdd
        Return TryAdd(item)
    End Function

    Private Function TryTakeItem(ByRef item As T) As Boolean Implements IProducerConsumerCollection(Of T).TryTake
        Return TryTake(item)
    End Function

    Public ReadOnly Property Count As Integer Implements ICollection.Count
        Get
            Return _contained.Count
        End Get
    End Property

    Public Function ToArray() As T() Implements IProducerConsumerCollection(Of T).ToArray
        Return _contained.ToArray()
    End Function

    Public Sub CopyTo(array() As T, index As Integer) Implements IProducerConsumerCollection(Of T).CopyTo
        _contained.CopyTo(array, index)
    End Sub

    Private Sub CopyToArray(array As Array, index As Integer) Implements ICollection.CopyTo
        _contained.CopyTo(array, index)
    End Sub

    Private ReadOnly Property IsSynchronized As Boolean Implements ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    Private ReadOnly Property SyncRoot As Object Implements ICollection.SyncRoot
        Get
            ' Any caller that locks on SyncRoot gets a NotSupportedException.
            Throw New NotSupportedException()
        End Get
    End Property

    ''' <summary>
    ''' Enumeration does not pass through the TryAdd or TryTake hooks.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
        Return _contained.GetEnumerator()
    End Function

    ''' <summary>
    ''' The untyped enumerator reuses the typed one, so both walk the same items.
    ''' </summary>
    Private Function GetEnumeratorUntyped() As IEnumerator Implements IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function

End Class
