' Base for table adapters that know only a table name, a column list and key columns, and build
' every SQL statement from them. Subclasses read with FillWhere or FillSql and write with
' UpdateTable or Update. Both write paths get a fresh SqlDataAdapter from Schreiber, whose
' commands take each parameter's type from the DataTable column of the same name.
Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>
    ''' What the base's typed table adapters share: they read their table through the program's
    ''' connection (SqlConnect), all rows or those a filter with parameters picks, and write added,
    ''' changed and deleted rows back with parameterised statements on the key columns.
    ''' </summary>
    Public MustInherit Class TypedTableAdapterBasis
        Inherits System.ComponentModel.Component

        Private ReadOnly _Tabelle As String
        Private ReadOnly _Spalten As String()
        Private ReadOnly _Schluessel As String()

        ''' <summary>
        ''' Both lists are comma-separated and split verbatim, so names must come without spaces,
        ''' e.g. "SerienbriefID,Bezeichnung,WordVorlage". Every name must also be a column of the
        ''' DataTables passed in later.
        ''' </summary>
        Protected Sub New(Tabelle As String, Spalten As String, Schluessel As String)
            _Tabelle = Tabelle
            _Spalten = Spalten.Split(","c)
            _Schluessel = Schluessel.Split(","c)
        End Sub

        ''' <summary>Fills the table; Werte holds parameter name and value pairs for the filter.</summary>
        Protected Sub FillWhere(dt As DataTable, Filter As String, ParamArray Werte() As Object)
            Dim sql As String = "SELECT " & String.Join(", ", _Spalten.Select(Function(c) "[" & c & "]")) & " FROM [" & _Tabelle & "]"
            If Filter <> "" Then sql &= " WHERE " & Filter
            FillSql(dt, sql, Werte)
        End Sub

        ''' <summary>Fills the table from a statement of its own (a join that brings more columns).</summary>
        Protected Sub FillSql(dt As DataTable, sql As String, ParamArray Werte() As Object)
            Dim cmd As New SqlCommand(sql, Quatero.Basis.Datenbank.SQLConnect.GetSqlCon)
            ' Werte is read as name and value pairs: ("@Nr", 5) adds @Nr=5, and Nothing becomes
            ' DBNull. With an odd count the last element is dropped, because the loop stops at
            ' Length - 2.
            For i As Integer = 0 To Werte.Length - 2 Step 2
                cmd.Parameters.AddWithValue(CStr(Werte(i)), If(Werte(i + 1), DBNull.Value))
            Next
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Sub

        Protected Function UpdateTable(dt As DataTable) As Integer
            Using da As SqlDataAdapter = Schreiber(dt)
                Return da.Update(dt)
            End Using
        End Function

        ''' <summary>Writes the given rows back (added, changed or deleted).</summary>
        Public Overloads Function Update(ParamArray rows() As DataRow) As Integer
            If rows.Length = 0 Then Return 0
            Using da As SqlDataAdapter = Schreiber(rows(0).Table)
                Return da.Update(rows)
            End Using
        End Function

        Private Function Schreiber(dt As DataTable) As SqlDataAdapter
            Dim con As SqlConnection = Quatero.Basis.Datenbank.SQLConnect.GetSqlCon
            ' Non-key columns are the ones an UPDATE may set, and with key columns only there is
            ' no UpdateCommand at all. For example, key SerienbriefID yields WHERE
            ' [SerienbriefID]=@Original_SerienbriefID.
            Dim rest As String() = _Spalten.Except(_Schluessel).ToArray
            Dim wo As String = String.Join(" AND ", _Schluessel.Select(Function(k) "[" & k & "]=@Original_" & k))
            Dim da As New SqlDataAdapter
            da.InsertCommand = New SqlCommand("INSERT INTO [" & _Tabelle & "] (" & String.Join(", ", _Spalten.Select(Function(c) "[" & c & "]")) & ") VALUES (" & String.Join(", ", _Spalten.Select(Function(c) "@" & c)) & ")", con)
            ' INSERT sends every column, key included, from the rows' current values.
            Parameter(da.InsertCommand, dt, _Spalten, "", DataRowVersion.Current)
            If rest.Length > 0 Then
                da.UpdateCommand = New SqlCommand("UPDATE [" & _Tabelle & "] SET " & String.Join(", ", rest.Select(Function(c) "[" & c & "]=@" & c)) & " WHERE " & wo, con)
                Parameter(da.UpdateCommand, dt, rest, "", DataRowVersion.Current)
                ' Keys are matched by their original values, so a row whose key was changed in
                ' memory is still found under its old key.
                Parameter(da.UpdateCommand, dt, _Schluessel, "Original_", DataRowVersion.Original)
            End If
            da.DeleteCommand = New SqlCommand("DELETE FROM [" & _Tabelle & "] WHERE " & wo, con)
            Parameter(da.DeleteCommand, dt, _Schluessel, "Original_", DataRowVersion.Original)
            Return da
        End Function

        Private Shared Sub Parameter(cmd As SqlCommand, dt As DataTable, Spalten As String(), Praefix As String, Version As DataRowVersion)
            For Each c As String In Spalten
                Dim t As Type = dt.Columns(c).DataType
                ' String, Boolean, Double, Byte, Short and Date get their own SQL type. Every
                ' other column type, Decimal or Long included, is sent as Int.
                Dim typ As SqlDbType = If(t Is GetType(String), SqlDbType.NVarChar, If(t Is GetType(Boolean), SqlDbType.Bit, If(t Is GetType(Double), SqlDbType.Float,
                    If(t Is GetType(Byte), SqlDbType.TinyInt, If(t Is GetType(Short), SqlDbType.SmallInt, If(t Is GetType(Date), SqlDbType.DateTime, SqlDbType.Int))))))
                ' Size 0 and the source column name let the adapter fill each parameter from the
                ' row's column at the chosen version.
                Dim p As SqlParameter = cmd.Parameters.Add("@" & Praefix & c, typ, 0, c)
                p.SourceVersion = Version
            Next
        End Sub
    End Class
End Namespace
