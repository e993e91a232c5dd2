Partial Public Class SqlConnector

    ''' <summary>Command timeout in seconds for the longer notebook stored procedures.</summary>
    Public Shared Function GetSqlTimeOut() As Integer
        Return 180
    End Function

End Class
