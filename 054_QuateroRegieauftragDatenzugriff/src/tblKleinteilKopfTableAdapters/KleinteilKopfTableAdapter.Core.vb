' Holds the plumbing of KleinteilKopfTableAdapter: a SqlDataAdapter, a connection and an array of
' select commands. Each is created on first access through InitAdapter, InitConnection and
' InitCommandCollection. Assigning Connection pushes the new connection into the adapter's insert,
' delete and update commands and into every select command, so they all run on one connection. The
' Update overloads hand a table, the data set's KleinteilKopf table or single rows to the adapter,
' which writes each row according to its RowState.
Namespace tblKleinteilKopfTableAdapters

    ''' <summary>
    ''' The adapter's core that its Insert, Update and Fill methods use: the data adapter built by
    ''' InitAdapter, the connection, the select commands and the table and row updates.
    ''' </summary>
    Partial Public Class KleinteilKopfTableAdapter

        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter

        Public Sub New()
            MyBase.New()
            Me.ClearBeforeFill = True
        End Sub

        ''' <summary>
        ''' Built on first read, so callers never get Nothing; the Connection setter also reads this
        ''' property and therefore builds the adapter if it does not exist yet.
        ''' </summary>
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If Me._adapter Is Nothing Then Me.InitAdapter()
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If Me._connection Is Nothing Then Me.InitConnection()
                Return Me._connection
            End Get
            Set(value As Global.System.Data.SqlClient.SqlConnection)
                Me._connection = value
                If Me.Adapter.InsertCommand IsNot Nothing Then Me.Adapter.InsertCommand.Connection = value
                If Me.Adapter.DeleteCommand IsNot Nothing Then Me.Adapter.DeleteCommand.Connection = value
                If Me.Adapter.UpdateCommand IsNot Nothing Then Me.Adapter.UpdateCommand.Connection = value
                ' Reading CommandCollection builds the select commands first if needed, so they
                ' receive the new connection too.
                For Each cmd As Global.System.Data.SqlClient.SqlCommand In Me.CommandCollection
                    If cmd IsNot Nothing Then cmd.Connection = value
                Next
            End Set
        End Property

        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If Me._commandCollection Is Nothing Then Me.InitCommandCollection()
                Return Me._commandCollection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean

        Public Overloads Overridable Function Update(ByVal dataTable As tblKleinteilKopf.KleinteilKopfDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As tblKleinteilKopf) As Integer
            Return Me.Adapter.Update(dataSet, "KleinteilKopf")
        End Function

        ''' <summary>
        ''' Wraps the row in a one-element array so the adapter's array overload writes only this
        ''' row; an unchanged row is skipped and counts as 0.
        ''' </summary>
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
    End Class
End Namespace
