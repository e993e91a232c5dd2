Imports Quatero.Basis.Datentypen

''' <summary>
''' The purpose text of a cash-book entry booked with an invoice: kind, invoice number and the
''' search name of the customer or supplier, at most 100 characters.
''' </summary>
Public Class Buchungstext

    Public Shared Function GetDebitorBuchungsText(ByVal Debitor As Debitoren.Debitor) As String
        Return Text(If(Debitor.IsGutschrift, "Gutschrift ", "Rechnung ") & Debitor.RechNr, Debitor.KdNr)
    End Function

    Public Shared Function GetKreditorBuchungsText(ByVal Kreditor As Kreditoren.Kreditor) As String
        Return Text(If(Kreditor.IsGutschrift, "Gutschrift ", "Rechnung ") & Kreditor.RechNr, Kreditor.LiefNr)
    End Function

    Private Shared Function Text(ByVal Beleg As String, ByVal Nummer As Integer) As String
        Dim cmd = KontoüConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT SuchName FROM Adressen WHERE Nummer=@Nummer"
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        Dim name As String = UtilString.NZ(KontoüConnect.SqlConnector.GetOneValue(cmd))
        Return UtilString.Left(If(name = "", Beleg, Beleg & " - " & name), 100)
    End Function

End Class
