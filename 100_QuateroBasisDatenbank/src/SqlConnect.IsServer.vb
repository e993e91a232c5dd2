Partial Public Class SqlConnect
    ''' <summary>True when the program's database server runs on this machine (the connection's data source names it).</summary>
    Public Shared Function IsServer() As Boolean
        Dim Server As String = New SqlClient.SqlConnectionStringBuilder(ConnectionString).DataSource
        Server = Server.Split("\"c, ","c)(0).Replace("tcp:", "").Trim
        Return Server = "." OrElse Server = "" OrElse String.Equals(Server, "(local)", StringComparison.OrdinalIgnoreCase) OrElse
            String.Equals(Server, "localhost", StringComparison.OrdinalIgnoreCase) OrElse Server = "127.0.0.1" OrElse
            String.Equals(Server, Environment.MachineName, StringComparison.OrdinalIgnoreCase)
    End Function
End Class
