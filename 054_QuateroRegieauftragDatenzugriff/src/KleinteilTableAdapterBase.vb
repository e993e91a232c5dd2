' Builds each SQL statement at run time from the typed table's stored columns and the key names a
' derived class passes in. Reads go through FillBy, which turns name-value pairs into an
' AND-joined WHERE. Writes go through Update, which creates insert, update and delete commands on
' each call and lets a SqlDataAdapter pick one per row by its state.
Imports System.Data.SqlClient

''' <summary>
''' The core shared by the small-order TableAdapters that are written from their callers: reading a
''' table whole or by its columns, and writing a table's added, changed and deleted rows, matched on
''' the key columns. The columns are the typed table's own; values always go as parameters.
''' </summary>
Public MustInherit Class KleinteilTableAdapterBase(Of TTable As {DataTable, New})
    Inherits System.ComponentModel.Component

    Private ReadOnly strTabelle As String
    ''' <summary>
    ''' Key column names: updates and deletes find the stored row by these.
    ''' </summary>
    Private ReadOnly strSchluessel() As String

    ''' <summary>
    ''' Created with the instance, so it uses the connection string DBConnect holds at that moment.
    ''' </summary>
    Public Property Connection As SqlConnection = New SqlConnection(My.MySettings.Default.DBConnect)
    Public Property ClearBeforeFill As Boolean = True

    Protected Sub New(ByVal Tabelle As String, ByVal ParamArray Schluessel() As String)
        strTabelle = Tabelle
        strSchluessel = Schluessel
    End Sub

    Private Shared Function Spalten() As List(Of DataColumn)
        ' Columns with an Expression are computed in the DataTable and not stored, so they are
        ' left out of every statement.
        Return (From c As DataColumn In New TTable().Columns Where c.Expression = "").ToList
    End Function

    ''' <summary>Fills the table with the rows whose columns equal the given values (name, value pairs).</summary>
    Protected Function FillBy(ByVal dataTable As TTable, ByVal ParamArray Werte() As Object) As Integer
        Dim strWhere As New List(Of String)
        Using da As New SqlDataAdapter("", Connection)
            ' Step 2 reads the arguments as pairs: FillBy(t, "AuftragNr", 5, "Typ", 2) gives WHERE
            ' [AuftragNr] = @p0 AND [Typ] = @p2.
            For i As Integer = 0 To Werte.Length - 1 Step 2
                strWhere.Add("[" & CStr(Werte(i)) & "] = @p" & i)
                ' Nothing goes as DBNull, and = NULL matches no row.
                da.SelectCommand.Parameters.AddWithValue("@p" & i, If(Werte(i + 1), DBNull.Value))
            Next
            da.SelectCommand.CommandText = "SELECT " & String.Join(", ", Spalten.Select(Function(c) "[" & c.ColumnName & "]")) &
                " FROM dbo.[" & strTabelle & "]" & If(strWhere.Count > 0, " WHERE " & String.Join(" AND ", strWhere), "")
            ' With ClearBeforeFill off, the rows read are added to those already in the table.
            If ClearBeforeFill Then dataTable.Clear()
            Return da.Fill(dataTable)
        End Using
    End Function

    Protected Function GetDataBy(ByVal ParamArray Werte() As Object) As TTable
        Dim dataTable As New TTable
        FillBy(dataTable, Werte)
        Return dataTable
    End Function

    Public Overridable Function GetData() As TTable
        ' No pairs means no WHERE, so the whole table is read.
        Return GetDataBy()
    End Function

    Public Overridable Function Fill(ByVal dataTable As TTable) As Integer
        Return FillBy(dataTable)
    End Function

    Public Overridable Function Update(ByVal dataTable As TTable) As Integer
        ' Unchanged rows are not passed on; deleted rows are included so their delete runs.
        Return Update(dataTable.Select("", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
    End Function

    Public Overridable Function Update(ByVal dataRow As DataRow) As Integer
        Return Update(New DataRow() {dataRow})
    End Function

    Public Overridable Function Update(ByVal dataRows() As DataRow) As Integer
        Dim colSpalten = Spalten()
        ' AutoIncrement columns are left to the database on insert.
        Dim colWerte = colSpalten.Where(Function(c) Not c.AutoIncrement).ToList
        Dim colNichtSchluessel = colWerte.Where(Function(c) Not strSchluessel.Contains(c.ColumnName)).ToList
        ' Keys AuftragNr and Zähler give WHERE [AuftragNr] = @k_AuftragNr AND [Zähler] =
        ' @k_Zähler.
        Dim strKey = " WHERE " & String.Join(" AND ", strSchluessel.Select(Function(k) "[" & k & "] = @k_" & k))
        Using da As New SqlDataAdapter()
            ' Value parameters are named by column ordinal, e.g. @v_3, so the column name itself
            ' never has to form a parameter name.
            da.InsertCommand = Befehl("INSERT INTO dbo.[" & strTabelle & "] (" & String.Join(", ", colWerte.Select(Function(c) "[" & c.ColumnName & "]")) &
                ") VALUES (" & String.Join(", ", colWerte.Select(Function(c) "@v_" & c.Ordinal)) & ")", colWerte, {})
            da.UpdateCommand = Befehl("UPDATE dbo.[" & strTabelle & "] SET " & String.Join(", ", colNichtSchluessel.Select(Function(c) "[" & c.ColumnName & "] = @v_" & c.Ordinal)) &
                strKey, colNichtSchluessel, strSchluessel)
            da.DeleteCommand = Befehl("DELETE FROM dbo.[" & strTabelle & "]" & strKey, New List(Of DataColumn), strSchluessel)
            Return da.Update(dataRows)
        End Using
    End Function

    Private Function Befehl(ByVal Text As String, ByVal Werte As List(Of DataColumn), ByVal Schluessel() As String) As SqlCommand
        Dim cmd As New SqlCommand(Text, Connection)
        For Each c In Werte
            cmd.Parameters.Add(New SqlParameter("@v_" & c.Ordinal, Nothing) With {.SourceColumn = c.ColumnName})
        Next
        For Each k In Schluessel
            ' Keys read the row's original version, so a row whose key was changed is still found
            ' under its stored key, and deleted rows, which keep only that version, can be
            ' matched.
            cmd.Parameters.Add(New SqlParameter("@k_" & k, Nothing) With {.SourceColumn = k, .SourceVersion = DataRowVersion.Original})
        Next
        Return cmd
    End Function
End Class
