' Records which managed thread a SqlConnection belongs to, either the thread that builds the
' object or an id the caller passes in.
Imports System.Data.SqlClient
Imports System.Threading

Public Class SqlConnectThreadConnection
    Public Property ThreadID As Integer
    Public Property SqlConnection As SqlConnection

    Public Sub New(ByVal nSqlConnection As SqlConnection)
        ' Captures the calling thread, so this constructor must run on the thread that will use
        ' the connection.
        Me.ThreadID = GetCurrentThreadID()
        Me.SqlConnection = nSqlConnection
    End Sub

    Public Sub New(ByVal nThreadID As Integer, ByVal nSqlConnection As SqlConnection)
        Me.ThreadID = nThreadID
        Me.SqlConnection = nSqlConnection
    End Sub

    ''' <summary>
    ''' Liefert die aktuelle ThreadID
    ''' </summary>
    Public Shared Function GetCurrentThreadID() As Integer
        Dim td = Thread.CurrentThread
        If td IsNot Nothing Then
            Return td.ManagedThreadId
        Else
            ' -1 marks the case where no current thread object is available; real managed thread
            ' ids are positive.
            Return -1
        End If
    End Function
End Class
