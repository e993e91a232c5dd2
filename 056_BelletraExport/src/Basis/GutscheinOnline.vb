Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The vouchers of all branches (branch module). The central voucher database is the program's
    ''' own database here (table Kasse_Gutschriften), so every branch number finds the same vouchers.
    ''' </summary>
    Partial Public Class GutscheinOnline
        ''' <summary>The voucher with this number (Nothing if there is none); its current value is its amount.</summary>
        Public Shared Function loadGutschriftObject(GutschriftNr As Long, FilialNr As String, Sperren As Boolean) As GutscheinDaten
            Dim cmd As New SqlClient.SqlCommand("SELECT GutschriftNr, Betrag FROM Kasse_Gutschriften WHERE GutschriftNr = @GutschriftNr")
            cmd.Parameters.Add("@GutschriftNr", SqlDbType.BigInt).Value = GutschriftNr
            Dim dt = Quatero.Basis.Datenbank.SqlConnect.GetData(cmd)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
            Return New GutscheinDaten With {.GutschriftNr = CLng(dt.Rows(0)("GutschriftNr")), .AktWert = If(IsDBNull(dt.Rows(0)("Betrag")), 0, CDbl(dt.Rows(0)("Betrag")))}
        End Function
    End Class
End Namespace
