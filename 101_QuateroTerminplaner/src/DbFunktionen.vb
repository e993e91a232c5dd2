''' <summary>
''' Database helpers of the planner: the SQL server's current time, which the calendar
''' synchronisation uses in place of the workstation clock.
''' </summary>
Friend Class DbFunktionen

    Public Shared Function GetSQLServerDate() As Date
        Return CDate(tpConnect.SqlConnector.GetOneValue("SELECT GETDATE()"))
    End Function

End Class
