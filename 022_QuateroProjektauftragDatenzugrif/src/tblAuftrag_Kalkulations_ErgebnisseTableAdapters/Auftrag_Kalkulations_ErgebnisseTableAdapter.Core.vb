' Holds the lazily built parts of the adapter. The SqlDataAdapter, the connection and the array of
' query commands each come into being on their first read, through InitAdapter, InitConnection and
' InitCommandCollection. Setting Connection pushes the new connection onto the adapter's insert,
' delete and update commands and onto every command in the array. If the adapter or the array does
' not exist yet, the setter builds it first. ClearBeforeFill starts as True.
Imports System.Data.SqlClient
Namespace tblAuftrag_Kalkulations_ErgebnisseTableAdapters

    ' The adapter's core (fields, constructor, Adapter, Connection, CommandCollection,
    ' ClearBeforeFill) as every TableAdapter has it; the pieces beside this file hold its
    ' commands, queries, Insert and Update.
    Partial Public Class Auftrag_Kalkulations_ErgebnisseTableAdapter

        Private WithEvents _adapter As SqlDataAdapter
        Private _clearBeforeFill As Boolean

        Public Sub New()
            Me.ClearBeforeFill = True
        End Sub

        Protected Friend ReadOnly Property Adapter() As SqlDataAdapter
            Get
                If Me._adapter Is Nothing Then Me.InitAdapter()
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As SqlConnection
            Get
                If Me._connection Is Nothing Then Me.InitConnection()
                Return Me._connection
            End Get
            Set(value As SqlConnection)
                Me._connection = value
                ' Reading Me.Adapter here runs InitAdapter when no adapter exists yet. _connection
                ' was assigned just before, so anything read through Connection during that first
                ' build already gets the new value and does not call InitConnection.
                For Each cmd As SqlCommand In {Me.Adapter.InsertCommand, Me.Adapter.DeleteCommand, Me.Adapter.UpdateCommand}
                    If cmd IsNot Nothing Then cmd.Connection = value
                Next
                For Each cmd As SqlCommand In Me.CommandCollection
                    If cmd IsNot Nothing Then cmd.Connection = value
                Next
            End Set
        End Property

        Protected ReadOnly Property CommandCollection() As SqlCommand()
            Get
                If Me._commandCollection Is Nothing Then Me.InitCommandCollection()
                Return Me._commandCollection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set(value As Boolean)
                Me._clearBeforeFill = value
            End Set
        End Property
    End Class
End Namespace
