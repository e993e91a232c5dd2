Partial Public Class EvrovanSqlCommandBuilder

    ' Numeric value (Float/Decimal fields): kept as Double so GetInsertCommand passes it unchanged.
    Public Sub AddParameter(ByVal FeldName As String, ByVal Typ As SqlDbType, ByVal Value As Double)
        objCmd.Parameters.Add(GetFeldname(FeldName), Typ)
        objColSpezInsert.Add(Value, GetFeldname(FeldName))
    End Sub

End Class
