Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

Partial Public Class KreditorBase

    ''' <summary>
    ''' Open amount of one supplier invoice: the negated sum of its bookings that count for it
    ''' (the invoice is booked negative, payments and deductions positive).
    ''' </summary>
    Public Shared Function GetOPBetrag(ByVal RechNr As String, ByVal LiefNr As Integer) As Double
        Dim cmd As SqlCommand = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "SELECT ISNULL(SUM(Betrag), 0) * -1 FROM KrediVerw_Buchungen WHERE OPBerechnung=1 AND RechNr=@RechNr AND LiefNr=@LiefNr"
        cmd.Parameters.AddWithValue("@RechNr", If(RechNr, ""))
        cmd.Parameters.AddWithValue("@LiefNr", LiefNr)
        Dim Wert As Object = SqlConnect.GetOneValue(cmd)
        If Wert Is Nothing OrElse IsDBNull(Wert) Then Return 0
        Return CDbl(Wert)
    End Function

End Class
