' The two functions build the same command except for the procedure name and the extra @Statistik
' flag on the bookings call. Each returns the table that SqlConnect.GetData yields for it.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

''' <summary>
''' One invoice's totals and bookings as the debtor overview reads them (procedures
''' GetDebitoren_Uebersicht and GetDebitoren_Buchungen, group 2 = by invoice number).
''' </summary>
Partial Public Class DebiAllgemeinConnect

    Public Shared Function GetDebitoren_Summen(ByVal RechNr As String) As DataTable
        Dim cmd As SqlCommand = SqlConnect.CreateSqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "GetDebitoren_Uebersicht"
        cmd.Parameters.AddWithValue("@Grp", 2)
        ' If(RechNr, "") sends a Nothing invoice number as an empty string, so the parameter
        ' always carries a value.
        cmd.Parameters.AddWithValue("@Nr", If(RechNr, ""))
        Return SqlConnect.GetData(cmd)
    End Function

    Public Shared Function GetDebitoren_Buchungen(ByVal RechNr As String) As DataTable
        Dim cmd As SqlCommand = SqlConnect.CreateSqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "GetDebitoren_Buchungen"
        cmd.Parameters.AddWithValue("@Grp", 2)
        cmd.Parameters.AddWithValue("@Nr", If(RechNr, ""))
        ' Only the bookings procedure gets @Statistik, here always False. The totals call passes
        ' no such parameter.
        cmd.Parameters.AddWithValue("@Statistik", False)
        Return SqlConnect.GetData(cmd)
    End Function

End Class
