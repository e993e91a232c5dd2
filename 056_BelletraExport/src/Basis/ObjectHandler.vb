Imports System.Data.SqlClient

Namespace Global.Belletra.Basis
    ''' <summary>The objects the Belletra parts share: here the program's database connection (SqlConnect).</summary>
    Public NotInheritable Class ObjectHandler
        Public Shared ReadOnly Property Ressources As New Ressourcen

        Public Class Ressourcen
            Public ReadOnly Property SQLConnection As New Verbindung
        End Class

        Public Class Verbindung
            ''' <summary>The open connection of this thread (Quatero.Basis.Datenbank.SqlConnect).</summary>
            Public ReadOnly Property Connection As SqlConnection
                Get
                    If Quatero.Basis.Datentypen.UtilString.IsStringLeer(Quatero.Basis.Datenbank.SqlConnect.ConnectionString) Then Return Nothing
                    Return Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
                End Get
            End Property
        End Class
    End Class

    ''' <summary>Writes a table as text.</summary>
    Public NotInheritable Class DataTableExport
        ''' <summary>One line of column names, then one line per row, the fields joined by Trenner.</summary>
        Public Shared Function ToCSV(dt As DataTable, Trenner As String) As String
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(String.Join(Trenner, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
            For Each r As DataRow In dt.Rows
                sb.AppendLine(String.Join(Trenner, r.ItemArray.Select(Function(v) If(IsDBNull(v), "", Convert.ToString(v)))))
            Next
            Return sb.ToString
        End Function
    End Class
End Namespace
