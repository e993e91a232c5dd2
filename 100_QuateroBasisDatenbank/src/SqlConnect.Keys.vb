Partial Public Class SqlConnect
    ''' <summary>The registry value (section Pfade) that holds the program's ODBC connection string.</summary>
    Public Const ODBC_CONNECT_KEY As String = "ODBC_Connect"
End Class
