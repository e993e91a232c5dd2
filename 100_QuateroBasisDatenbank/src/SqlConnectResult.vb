' Pairs a DataTable with the SqlDataAdapter that filled it, so rows edited in memory can later be
' written back through the same adapter. FillSchema loads column metadata onto the table, and
' SaveChanges pushes pending row changes to the database.
Imports System.Data
Imports System.Data.SqlClient


Public Class SqlConnectResult
    Private m_DataTable As DataTable
    Private m_DataAdapter As SqlDataAdapter

    Public Sub New()
    End Sub

    Public Sub New(ByVal DataTable As DataTable, ByVal DataAdapter As SqlDataAdapter)
        Me.m_DataTable = DataTable
        Me.m_DataAdapter = DataAdapter
    End Sub

    ''' <summary>
    ''' Loads keys, constraints and column flags from the source table. Clearing ReadOnly afterwards
    ''' lets computed or identity columns be edited in memory, since FillSchema may mark them
    ''' read-only. Nothing happens unless both table and adapter are set.
    ''' </summary>
    Public Sub FillSchema(ByVal DisableReadOnly As Boolean)
        If Me.m_DataTable IsNot Nothing AndAlso Me.m_DataAdapter IsNot Nothing Then
            Me.m_DataAdapter.FillSchema(Me.m_DataTable, SchemaType.Source)
            If DisableReadOnly Then
                For Each dataColumn As DataColumn In Me.m_DataTable.Columns
                    dataColumn.ReadOnly = False
                Next
            End If
        End If
    End Sub

    Public Function SaveChanges() As Boolean
        Try
            ' Update sends each inserted, changed or deleted row through the adapter's commands. A
            ' missing adapter or table also lands in the Catch, so the caller gets False after the
            ' message box instead of an exception.
            Me.m_DataAdapter.Update(Me.m_DataTable)
            Return True
        Catch ex As Exception
            MsgBox("#SqlConnectResult:SaveChanges# Fehler beim Zugriff auf die Datenbank!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Quatero Meldung")
            Return False
        End Try
    End Function

    Public Property DataTable() As DataTable
        Get
            Return Me.m_DataTable
        End Get
        Set(ByVal value As DataTable)
            Me.m_DataTable = value
        End Set
    End Property

    Public Property DataAdapter() As SqlDataAdapter
        Get
            Return Me.m_DataAdapter
        End Get
        Set(ByVal value As SqlDataAdapter)
            Me.m_DataAdapter = value
        End Set
    End Property
End Class
