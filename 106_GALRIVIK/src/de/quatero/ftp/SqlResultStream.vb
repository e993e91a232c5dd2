' Declares the XML shapes of the non-row items in a SQL Server SOAP result stream, together with
' the completion arguments of the service's asynchronous calls. The XmlType namespaces bind each
' item class to its own schema namespace for XmlSerializer. Each per-operation arguments class
' passes its constructor arguments unchanged to SqlCallCompletedEventArgs and adds nothing. That
' gives every completion event its own type while all share one Results check.
Imports System.Xml.Serialization

Namespace de.quatero.ftp

    ''' <summary>Items of the SQL result stream that the service returns besides row sets (row count, transaction, message).</summary>
    <XmlType([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlRowCount")>
    Public Class SqlRowCount
        Public Property Count As Long
    End Class

    <XmlType([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlTransaction")>
    Public Class SqlTransaction
        Public Property TransactionType As SqlTransactionType
    End Class

    <XmlType([Namespace]:="http://schemas.microsoft.com/sqlserver/2004/SOAP/types/SqlMessage")>
    Public Class SqlMessage
        Public Property Number As Integer
        Public Property Message As String
    End Class

    ''' <summary>Completion of an asynchronous call: the result objects of the reply.</summary>
    Public Class SqlCallCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' This holds a reference to the caller's array, not a copy, so Results hands back the same
        ''' array object the constructor received.
        ''' </summary>
        Private ReadOnly objResults() As Object
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            objResults = results
        End Sub
        Public ReadOnly Property Results As Object()
            Get
                ' This throws InvalidOperationException when the call was cancelled and
                ' TargetInvocationException wrapping Error when it failed. Results is therefore
                ' readable only after a successful call, so check Error and Cancelled first.
                RaiseExceptionIfNecessary()
                Return objResults
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This is one subclass per operation and, like the five after it, adds no members to
    ''' SqlCallCompletedEventArgs.
    ''' </summary>
    Public Class SMS_LoginCompletedEventArgs
        Inherits SqlCallCompletedEventArgs
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class SMS_SendCompletedEventArgs
        Inherits SqlCallCompletedEventArgs
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class SMS_VerbindungsLogCompletedEventArgs
        Inherits SqlCallCompletedEventArgs
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class BugZilla_GetPosCompletedEventArgs
        Inherits SqlCallCompletedEventArgs
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class BugZilla_SetStatusCompletedEventArgs
        Inherits SqlCallCompletedEventArgs
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class BugZilla_SendCompletedEventArgs
        Inherits SqlCallCompletedEventArgs
        Public Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

End Namespace
