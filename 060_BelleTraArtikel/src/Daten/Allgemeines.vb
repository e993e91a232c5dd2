Imports System.Data.SqlClient

Namespace Daten
    ''' <summary>Table facts the article import needs.</summary>
    Public NotInheritable Class Allgemeines
        ''' <summary>
        ''' The length of a column as the server reports it: -1 when the table or column is not
        ''' there, 0 for a column without a limit (text, max), otherwise its size.
        ''' </summary>
        Public Shared Function GetFeldLängeFromTable(FeldName As String, TableName As String) As Integer
            Try
                Dim cmd As SqlCommand = Quatero.Basis.Datenbank.SqlConnect.CreateSqlCommand()
                cmd.CommandText = "SELECT TOP 0 [" & FeldName.Replace("]", "]]") & "] FROM [" & TableName.Replace("]", "]]") & "]"
                Using rd As SqlDataReader = cmd.ExecuteReader(CommandBehavior.SchemaOnly)
                    Dim Größe As Integer = CInt(rd.GetSchemaTable.Rows(0)("ColumnSize"))
                    Return If(Größe <= 0 OrElse Größe >= Integer.MaxValue \ 2, 0, Größe)
                End Using
            Catch ex As SqlException
                Return -1
            End Try
        End Function
    End Class
End Namespace
