' The shared part of the order-head adapter: a connection from DBConnect made on first use, an
' adapter whose commands InitAdapter builds when first needed, and the Update overloads that send
' added, changed and deleted rows through those commands. The helpers Lesen, Wert and Prozedur
' pass queries on to TableAdapterHilfe over that same connection. Replacing Connection re-points
' the saving commands, so saves and reads stay on the connection the caller set.
Imports System.Data.SqlClient

Namespace BestellKopfTableAdapters

    ''' <summary>
    ''' What the generated parts of the adapter use and no file holds: its connection (the part's
    ''' DBConnect), the data adapter and the saving of rows; the queries the callers use follow.
    ''' </summary>
    Partial Public Class BestellKopfTableAdapter
        Private WithEvents _adapter As SqlDataAdapter
        Private _connection As SqlConnection

        Public Property ClearBeforeFill As Boolean = True

        Protected Friend ReadOnly Property Adapter As SqlDataAdapter
            Get
                ' InitAdapter runs once here on first access; every later access returns the same
                ' adapter and commands.
                If _adapter Is Nothing Then InitAdapter()
                Return _adapter
            End Get
        End Property

        Friend Property Connection As SqlConnection
            Get
                If _connection Is Nothing Then _connection = New SqlConnection(My.MySettings.Default.DBConnect)
                Return _connection
            End Get
            Set(value As SqlConnection)
                _connection = value
                ' Going through Adapter rather than _adapter makes sure the commands exist before
                ' they are re-pointed.
                For Each cmd In {Adapter.InsertCommand, Adapter.UpdateCommand, Adapter.DeleteCommand}
                    If cmd IsNot Nothing Then cmd.Connection = value
                Next
            End Set
        End Property

        ''' <summary>
        ''' Saves every added, changed and deleted row of the table through the insert, update and
        ''' delete commands, and returns the number of rows affected.
        ''' </summary>
        Public Overloads Function Update(ByVal dataTable As BestellKopf.BestellKopfDataTable) As Integer
            Return Adapter.Update(dataTable)
        End Function

        Public Overloads Function Update(ByVal dataRow As DataRow) As Integer
            Return Adapter.Update({dataRow})
        End Function

        Public Overloads Function Update(ByVal dataRows() As DataRow) As Integer
            Return Adapter.Update(dataRows)
        End Function

        ''' <summary>Runs a query of this table with the values as @p0, @p1, ...</summary>
        Private Function Lesen(ByVal sql As String, ParamArray werte() As Object) As BestellKopf.BestellKopfDataTable
            ' Each call sets a new SelectCommand on the shared adapter before filling a fresh
            ' typed table.
            Adapter.SelectCommand = AdapterBefehl(Connection, sql, werte)
            Dim dt As New BestellKopf.BestellKopfDataTable
            Adapter.Fill(dt)
            Return dt
        End Function

        Private Function Wert(ByVal sql As String, ParamArray werte() As Object) As Object
            Return AdapterAusführen(AdapterBefehl(Connection, sql, werte), True)
        End Function

        ''' <summary>
        ''' The generic type hands back the same typed table the caller passed in, for example a
        ''' BestellKopfDataTable, without a cast.
        ''' </summary>
        Private Function Prozedur(Of T As DataTable)(ByVal table As T, ByVal Name As String, ByVal Namen() As String, ByVal werte() As Object) As T
            Return AdapterProzedur(Connection, table, Name, Namen, werte)
        End Function

    End Class

End Namespace
