' Instance front end that forwards queries and connection requests to the shared SqlConnect
' members, so every SqlConnector works on the same connection and connection string. Overloads
' taking a text wrap it in a SqlCommand bound to SqlConnect.GetSqlCon, while the SqlCommand
' overloads use the command's own connection. The shortcut functions build SQL text by
' concatenation, run it through GetData and read the first row. On error they show a message box
' with the SQL text and return a sentinel value instead of throwing.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen


Partial Public Class SqlConnector

    ''' <summary>
    ''' Returns a command already bound to the shared connection; the caller sets CommandText and
    ''' parameters before executing it.
    ''' </summary>
    Public Function CreateSqlCommand() As SqlCommand
        Dim CMD As New SqlCommand
        CMD.Connection = SqlConnect.GetSqlCon
        Return CMD
    End Function

    ''' <summary>
    ''' Führt eine GetOneValue-Abfrage mit einem Selectstring aus UND öffnet eine Verbindung
    ''' </summary>
    Public Function GetOneValue(ByVal selectCommandText As String) As Object
        Return SqlConnect.GetOneValue(New SqlCommand(selectCommandText, SqlConnect.GetSqlCon))
    End Function
    ''' <summary>
    ''' Führt eine GetOneValue-Abfrage mit einem Selectstring aus UND NICHT(!) öffnet eine Verbindung
    ''' </summary>
    Public Function GetOneValue(ByVal selectCommand As SqlCommand) As Object
        Return SqlConnect.GetOneValue(selectCommand)
    End Function

    Public Function OpenDataset(ByVal SelectCommand As String) As DataSet
        Return SqlConnect.OpenDataset(SqlConnect.GetSqlCon, SelectCommand)
    End Function
    Public Function OpenDataset(ByVal Con As SqlConnection, ByVal SelectCommand As String) As DataSet
        Return SqlConnect.OpenDataset(Con, SelectCommand)
    End Function
    ''' <summary>
    ''' Führt eine Datenabfrage aus UND öffnet eine Verbindung
    ''' </summary>
    Public Function GetData(ByVal selectCommandText As String) As DataTable
        Return SqlConnect.GetData(New SqlCommand(selectCommandText, SqlConnect.GetSqlCon))
    End Function
    ''' <summary>
    ''' Führt eine Datenabfrage aus UND NICHT(!) öffnet eine Verbindung
    ''' </summary>
    Public Function GetData(ByVal selectCommand As SqlCommand) As DataTable
        Return SqlConnect.GetData(selectCommand)
    End Function
    ''' <summary>
    ''' Führt eine Datenabfrage aus UND öffnet eine Verbindung
    ''' Rückgabe Datatable
    ''' </summary>
    Public Function GetDataEdit(ByVal selectCommandText As String) As SqlConnectResult
        ' The returned SqlConnectResult keeps the adapter, so edits to its table can be saved
        ' later with SaveChanges.
        Return SqlConnect.GetDataEdit(New SqlCommand(selectCommandText, SqlConnect.GetSqlCon))
    End Function
    ''' <summary>
    ''' Führt eine Datenabfrage aus UND NICHT(!) öffnet eine Verbindung
    ''' </summary>
    Public Function GetDataEdit(ByVal selectCommand As SqlCommand) As SqlConnectResult
        Return SqlConnect.GetDataEdit(selectCommand)
    End Function
    ''' <summary>
    ''' Connection  zurückgeben
    ''' </summary>
    Public Function GetSqlCon() As SqlConnection
        Return SqlConnect.GetSqlCon
    End Function

    Public Function GetSqlConNeu() As SqlConnection
        Return SqlConnect.GetSqlConNeu
    End Function

#Region "Shortcuts"
    Public Function DMin(ByVal Feld As String, _
                         ByVal Tabelle As String, _
                         Optional ByVal WhereKlausel As String = "") As String
        Dim T As DataTable
        Dim SQL As String = ""
        Try
            ' Finds the minimum by sorting ascending and taking one row. Example: DMin("Preis",
            ' "Artikel", "Aktiv=1") builds "SELECT TOP 1 [Preis] FROM Artikel WHERE Aktiv=1 ORDER
            ' BY [Preis] ASC". Only Feld is bracketed, so Tabelle and WhereKlausel must already be
            ' valid SQL.
            SQL = "SELECT TOP 1 [" & Feld & "] FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then SQL = SQL & " WHERE " & WhereKlausel
            SQL = SQL & " ORDER BY [" & Feld & "] ASC"
            T = GetData(SQL)
            If T.Rows.Count > 0 Then
                Return UtilString.NZ(T.Rows(0).Item(Feld), "")
            Else
                ' No matching row gives Nothing, which callers can tell apart from the "" fallback
                ' used for a row whose value is empty.
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox("#SqlConnector:DMin#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & SQL, MsgBoxStyle.Critical, "!!! Achtung !!!")
            ' A failed query returns -1 through the String return type, after the message box has
            ' shown the error and the SQL text.
            Return -1
        End Try
    End Function

    Public Function DSum(ByVal Feld As String, _
                         ByVal Tabelle As String, _
                         Optional ByVal WhereKlausel As String = "") As Double
        Dim T As DataTable
        Dim SQL As String = ""
        Try
            ' Feld is not bracketed here, so it may be an expression such as "Menge*Preis". The
            ' alias Summe is the column name read back below.
            SQL = "SELECT SUM(" & Feld & ") AS Summe FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then SQL = SQL & " WHERE " & WhereKlausel
            T = GetData(SQL)
            ' An aggregate without GROUP BY returns one row even when nothing matches; the sum is
            ' then NULL, and the 0 fallback covers it.
            If T.Rows.Count > 0 Then
                Return UtilDouble.NZ(T.Rows(0).Item("Summe"), 0)
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("#SqlConnector:DSum#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & SQL, MsgBoxStyle.Critical, "!!! Achtung !!!")
            Return -1
        End Try
    End Function

    Public Function DCount(ByVal Feld As String, _
                           ByVal Tabelle As String, _
                           Optional ByVal WhereKlausel As String = "") As Integer
        Dim T As DataTable
        Dim SQL As String = ""
        Try
            ' Count over a column counts only rows where that column is not NULL, so the choice of
            ' Feld affects the result.
            SQL = "SELECT Count([" & Feld & "]) AS Anzahl FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then SQL = SQL & " WHERE " & WhereKlausel
            T = GetData(SQL)
            If T.Rows.Count > 0 Then
                Return UtilInt.NZ(T.Rows(0).Item("Anzahl"), 0)
            Else
                Return 0
            End If
        Catch ex As Exception
            MsgBox("#SqlConnector:DCount#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & SQL, MsgBoxStyle.Critical, "!!! Achtung !!!")
            Return -1
        End Try
    End Function

    Public Function DMax(ByVal Feld As String, _
                         ByVal Tabelle As String, _
                         Optional ByVal WhereKlausel As String = "") As String
        Dim T As DataTable
        Dim SQL As String = ""
        Try
            ' Same as DMin, but DESC makes the first row the largest value.
            SQL = "SELECT TOP 1 [" & Feld & "] FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then SQL = SQL & " WHERE " & WhereKlausel
            SQL = SQL & " ORDER BY [" & Feld & "] DESC"
            T = GetData(SQL)
            If T.Rows.Count > 0 Then
                Return UtilString.NZ(T.Rows(0).Item(Feld), "")
            Else
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox("#SqlConnector:DMax#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & SQL, MsgBoxStyle.Critical, "!!! Achtung !!!")
            Return -1
        End Try
    End Function


    Public Function DLookUp(ByVal Feld As String, _
                            ByVal Tabelle As String, _
                            Optional ByVal WhereKlausel As String = "") As String
        ' Keeps Nothing, for no row or a failed query, separate from a found value, which is
        ' converted to a string with "" as the fallback.
        Dim Res As Object = DLookUpResultObject(Feld, Tabelle, WhereKlausel)
        If Res Is Nothing Then
            Return Nothing
        Else
            Return UtilString.NZ(Res, "")
        End If
    End Function

    Public Function DLookUpResultObject(ByVal Feld As String, _
                                        ByVal Tabelle As String, _
                                        Optional ByVal WhereKlausel As String = "") As Object
        Dim T As DataTable
        Dim SQL As String = ""
        Try
            ' Without ORDER BY, the row returned first is whatever the server delivers first when
            ' several rows match. The raw cell value is returned, which may be DBNull.
            SQL = "SELECT [" & Feld & "] FROM " & Tabelle
            If Not UtilString.IsStringLeer(WhereKlausel) Then SQL = SQL & " WHERE " & WhereKlausel
            T = GetData(SQL)
            If T.Rows.Count > 0 Then
                Return T.Rows(0).Item(Feld)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            MsgBox("#SqlConnector:DLookUpResultObject#" & vbNewLine & ex.Message & vbNewLine & vbNewLine & SQL, MsgBoxStyle.Critical, "!!! Achtung !!!")
            ' Returning Nothing on error means callers see the same result as for "no row found".
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs a statement that returns no rows on the shared connection. The affected-row count is
    ''' discarded, and only success or failure is reported.
    ''' </summary>
    Public Function RunSql(ByVal sqlCommandText As String) As Boolean
        Try
            Dim CMD As New SqlCommand
            CMD.Connection = SqlConnect.GetSqlCon
            CMD.CommandText = sqlCommandText
            CMD.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox("#SqlConnector:RunSql# " & vbNewLine & ex.Message & vbNewLine & vbNewLine & sqlCommandText, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Public Function GetSqlComputerId() As String
        Return SqlConnect.GetSqlComputerId
    End Function
#End Region

#Region "Eigenschaften"
    ''' <summary>
    ''' Reads and writes the value held by SqlConnect, so setting it on one instance changes it for
    ''' all of them.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return SqlConnect.ConnectionString
        End Get
        Set(ByVal value As String)
            SqlConnect.ConnectionString = value
        End Set
    End Property
#End Region


End Class
