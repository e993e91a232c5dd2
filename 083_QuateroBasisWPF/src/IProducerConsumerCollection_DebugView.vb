' Debugger view for producer-consumer collections: Values takes a ToArray snapshot, and RootHidden
' shows those elements directly instead of nesting them under a Values node.
Imports System.Collections.Concurrent
Imports System.Diagnostics

Friend NotInheritable Class IProducerConsumerCollection_DebugView(Of T)

    Private _collection As IProducerConsumerCollection(Of T)

    Public Sub New(ByVal collection As IProducerConsumerCollection(Of T))
        _collection = collection
    End Sub

    <DebuggerBrowsable(DebuggerBrowsableState.RootHidden)>
    Public ReadOnly Property Values() As T()
        Get
            Return _collection.ToArray()
        End Get
    End Property

End Class
