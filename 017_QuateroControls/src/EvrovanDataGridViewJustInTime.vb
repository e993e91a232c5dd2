Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' Grid in virtual mode that fetches its rows just in time, page by page, when they are shown.
''' The rows come from a DataTable (DataSourceJITDataTable) or from a table of the database
''' (DataSourceJIT). Setting a source makes one text column per source column, named as it.
''' </summary>
Public Class EvrovanDataGridViewJustInTime
    Inherits EvrovanDataGridView

    ''' <summary>Raised after the value of a cell was handed to the grid.</summary>
    Public Event DataSupplied(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer)

    Private m_DataSourceJIT As DataSourceJustInTime
    Private m_DataSourceJITDataTable As DataSourceJustInTimeDataTable
    Private m_MemoryCache As JustInTimeCache

    ''' <summary>What a just-in-time source gives: its columns, its row count and pages of rows.</summary>
    Public Interface IJustInTimeSource
        ReadOnly Property ColumnNames As String()
        Function RowCount() As Integer
        Function GetRows(ByVal LowerIndex As Integer, ByVal Count As Integer) As DataRow()
        Function GetSingleRow(ByVal ColumnName As String, ByVal Value As Object) As DataRow
    End Interface

    ''' <summary>Rows of a DataTable held in memory.</summary>
    Public Class DataSourceJustInTimeDataTable
        Implements IJustInTimeSource

        Public Sub New(ByVal SourceDataTable As DataTable)
            Me.SourceDataTable = SourceDataTable
        End Sub

        Public Property SourceDataTable As DataTable

        Public ReadOnly Property ColumnNames As String() Implements IJustInTimeSource.ColumnNames
            Get
                Return SourceDataTable.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray()
            End Get
        End Property

        Public Function RowCount() As Integer Implements IJustInTimeSource.RowCount
            Return SourceDataTable.Rows.Count
        End Function

        Public Function GetRows(ByVal LowerIndex As Integer, ByVal Count As Integer) As DataRow() Implements IJustInTimeSource.GetRows
            Return SourceDataTable.Rows.Cast(Of DataRow).Skip(LowerIndex).Take(Count).ToArray()
        End Function

        ''' <summary>The first row whose column holds the value (compared as text), or Nothing.</summary>
        Public Function GetSingleRow(ByVal ColumnName As String, ByVal Value As Object) As DataRow Implements IJustInTimeSource.GetSingleRow
            For Each Row As DataRow In SourceDataTable.Rows
                If UtilString.NZ(Row(ColumnName)) = UtilString.NZ(Value) Then Return Row
            Next
            Return Nothing
        End Function
    End Class

    ''' <summary>
    ''' Rows of a database table, read through SqlConnect: Columns of TableName where WhereClause
    ''' holds, ordered by KeyColumn (which must be unique, or DISTINCT with Distinct set).
    ''' </summary>
    Public Class DataSourceJustInTime
        Implements IJustInTimeSource

        Private ReadOnly m_TableName As String
        Private ReadOnly m_KeyColumn As String
        Private ReadOnly m_Columns As String()
        Private ReadOnly m_WhereClause As String
        Private ReadOnly m_Distinct As String

        Public Sub New(ByVal TableName As String, ByVal KeyColumn As String, ByVal Columns As String(), ByVal WhereClause As String, Optional ByVal Distinct As Boolean = False)
            m_TableName = TableName
            m_KeyColumn = KeyColumn
            m_Columns = Columns
            m_WhereClause = If(UtilString.IsStringLeer(WhereClause), "1=1", WhereClause)
            m_Distinct = If(Distinct, "DISTINCT ", "")
        End Sub

        Public ReadOnly Property ColumnNames As String() Implements IJustInTimeSource.ColumnNames
            Get
                Return m_Columns
            End Get
        End Property

        Private ReadOnly Property ColumnList As String
            Get
                Return String.Join(", ", m_Columns)
            End Get
        End Property

        Public Function RowCount() As Integer Implements IJustInTimeSource.RowCount
            Return UtilInt.NZ(SqlConnect.GetOneValue("SELECT COUNT(*) FROM (SELECT " & m_Distinct & ColumnList & " FROM " & m_TableName & " WHERE " & m_WhereClause & ") AS JIT"))
        End Function

        ''' <summary>The rows after the first LowerIndex keys, at most Count of them.</summary>
        Public Function GetRows(ByVal LowerIndex As Integer, ByVal Count As Integer) As DataRow() Implements IJustInTimeSource.GetRows
            Dim Sql As String = "SELECT " & m_Distinct & "TOP " & Count & " " & ColumnList & " FROM " & m_TableName & " WHERE (" & m_WhereClause & ")"
            If LowerIndex > 0 Then
                Sql &= " AND " & m_KeyColumn & " NOT IN (SELECT " & m_Distinct & "TOP " & LowerIndex & " " & m_KeyColumn & " FROM " & m_TableName & " WHERE (" & m_WhereClause & ") ORDER BY " & m_KeyColumn & ")"
            End If
            Dim Tabelle As DataTable = SqlConnect.GetData(Sql & " ORDER BY " & m_KeyColumn)
            If Tabelle Is Nothing Then Return New DataRow() {}
            Return Tabelle.Rows.Cast(Of DataRow).ToArray()
        End Function

        Public Function GetSingleRow(ByVal ColumnName As String, ByVal Value As Object) As DataRow Implements IJustInTimeSource.GetSingleRow
            Dim Befehl As New SqlCommand("SELECT TOP 1 " & ColumnList & " FROM " & m_TableName & " WHERE (" & m_WhereClause & ") AND " & ColumnName & "=@Wert")
            Befehl.Parameters.AddWithValue("@Wert", Value)
            Dim Tabelle As DataTable = SqlConnect.GetData(Befehl)
            If Tabelle Is Nothing OrElse Tabelle.Rows.Count = 0 Then Return Nothing
            Return Tabelle.Rows(0)
        End Function
    End Class

    ''' <summary>
    ''' Keeps the last pages read from a source, so scrolling back and forth reads each page once.
    ''' </summary>
    Public Class JustInTimeCache
        Private Const PageSize As Integer = 100
        Private Const MaxPages As Integer = 4

        Private ReadOnly m_Source As IJustInTimeSource
        Private ReadOnly m_Pages As New Dictionary(Of Integer, DataRow)
        Private ReadOnly m_PageOrder As New List(Of Integer)

        Public Sub New(ByVal Source As IJustInTimeSource)
            m_Source = Source
        End Sub

        ''' <summary>The row at RowIndex, reading its page when it isn't held; Nothing past the end.</summary>
        Public Function GetRow(ByVal RowIndex As Integer) As DataRow
            Dim Page As Integer = RowIndex \ PageSize
            If Not m_PageOrder.Contains(Page) Then
                If m_PageOrder.Count >= MaxPages Then
                    Dim Oldest As Integer = m_PageOrder(0)
                    m_PageOrder.RemoveAt(0)
                    For i As Integer = Oldest * PageSize To Oldest * PageSize + PageSize - 1
                        m_Pages.Remove(i)
                    Next
                End If
                Dim Rows() As DataRow = m_Source.GetRows(Page * PageSize, PageSize)
                For i As Integer = 0 To Rows.Length - 1
                    m_Pages(Page * PageSize + i) = Rows(i)
                Next
                m_PageOrder.Add(Page)
            End If
            Dim Row As DataRow = Nothing
            m_Pages.TryGetValue(RowIndex, Row)
            Return Row
        End Function

        ''' <summary>The first row whose column holds the value: from the pages held, else from the source.</summary>
        Public Function GetSingleRow(ByVal ColumnName As String, ByVal Value As Object) As DataRow
            For Each Row As DataRow In m_Pages.Values
                If UtilString.NZ(Row(ColumnName)) = UtilString.NZ(Value) Then Return Row
            Next
            Return m_Source.GetSingleRow(ColumnName, Value)
        End Function
    End Class

    Public Property DataSourceJITDataTable As DataSourceJustInTimeDataTable
        Get
            Return m_DataSourceJITDataTable
        End Get
        Set(ByVal value As DataSourceJustInTimeDataTable)
            m_DataSourceJITDataTable = value
            SetSource(value)
        End Set
    End Property

    Public Property DataSourceJIT As DataSourceJustInTime
        Get
            Return m_DataSourceJIT
        End Get
        Set(ByVal value As DataSourceJustInTime)
            m_DataSourceJIT = value
            SetSource(value)
        End Set
    End Property

    Public ReadOnly Property MemoryCache As JustInTimeCache
        Get
            Return m_MemoryCache
        End Get
    End Property

    Private Sub SetSource(ByVal Source As IJustInTimeSource)
        VirtualMode = True
        Rows.Clear()
        Columns.Clear()
        m_MemoryCache = Nothing
        If Source Is Nothing Then Exit Sub
        For Each Name As String In Source.ColumnNames
            Columns.Add(Name, Name)
        Next
        m_MemoryCache = New JustInTimeCache(Source)
        RowCount = Source.RowCount() + If(AllowUserToAddRows, 1, 0)
    End Sub

    Protected Overrides Sub OnCellValueNeeded(ByVal e As DataGridViewCellValueEventArgs)
        MyBase.OnCellValueNeeded(e)
        If m_MemoryCache Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim Row As DataRow = m_MemoryCache.GetRow(e.RowIndex)
        If Row Is Nothing Then Exit Sub
        e.Value = Row(Columns(e.ColumnIndex).Name)
        RaiseEvent DataSupplied(e.RowIndex, e.ColumnIndex)
    End Sub

End Class
