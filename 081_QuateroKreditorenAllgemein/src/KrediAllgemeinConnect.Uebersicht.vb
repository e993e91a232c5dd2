' Reads the totals and the bookings of one supplier invoice from two stored procedures that take
' the same three parameters. Both public calls build their command through one shared helper and
' pass it to SqlConnect.GetData, which returns the rows as a DataTable.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

''' <summary>
''' One supplier invoice's totals and bookings as the creditor overview reads them (procedures
''' GetKreditoren_Uebersicht and GetKreditoren_Buchungen, group 2 = by invoice number).
''' </summary>
Partial Public Class KrediAllgemeinConnect

    Private Shared Function UebersichtBefehl(ByVal Prozedur As String, ByVal RechNr As String, ByVal LiefNr As Integer) As SqlCommand
        Dim cmd As SqlCommand = SqlConnect.CreateSqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = Prozedur
        ' The value 2 matches KrediGruppierung.alsRechnung, so both procedures answer per invoice
        ' and not per supplier.
        cmd.Parameters.AddWithValue("@Grp", 2)
        ' A missing invoice number is sent as an empty string rather than Nothing.
        cmd.Parameters.AddWithValue("@Nr", If(RechNr, ""))
        cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
        Return cmd
    End Function

    Public Shared Function GetKreditoren_Summen(ByVal RechNr As String, ByVal LiefNr As Integer) As DataTable
        Return SqlConnect.GetData(UebersichtBefehl("GetKreditoren_Uebersicht", RechNr, LiefNr))
    End Function

    Public Shared Function GetKreditoren_Buchungen(ByVal RechNr As String, ByVal LiefNr As Integer) As DataTable
        Return SqlConnect.GetData(UebersichtBefehl("GetKreditoren_Buchungen", RechNr, LiefNr))
    End Function

End Class
