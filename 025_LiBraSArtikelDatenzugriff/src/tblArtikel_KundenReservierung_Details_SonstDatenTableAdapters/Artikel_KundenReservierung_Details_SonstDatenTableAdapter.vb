' Computes the next free line number for the extra-data entries of one reservation position and
' kind (Art). It uses the adapter's connection, opening it only if it was closed and restoring
' that state afterwards.
Namespace tblArtikel_KundenReservierung_Details_SonstDatenTableAdapters
    Partial Public Class Artikel_KundenReservierung_Details_SonstDatenTableAdapter
        ''' <summary>The next line number of the entries of one kind (Art) of a reservation position: the highest plus one.</summary>
        Public Function GetNeueLfdNr(ReservierungVorgangNr As String, ReservierungLfdNr As Integer, Art As Byte) As Integer
            ' ISNULL(MAX(LfdNr),0)+1 gives 1 for the first entry of a position and kind; with
            ' existing numbers 1, 2 and 5 it gives 6, so gaps are not refilled.
            Dim cmd As New Global.System.Data.SqlClient.SqlCommand("SELECT ISNULL(MAX(LfdNr),0)+1 FROM Artikel_KundenReservierung_Details_SonstDaten WHERE ReservierungVorgangNr=@ReservierungVorgangNr AND ReservierungLfdNr=@ReservierungLfdNr AND Art=@Art", Connection)
            cmd.Parameters.AddWithValue("@ReservierungVorgangNr", ReservierungVorgangNr)
            cmd.Parameters.AddWithValue("@ReservierungLfdNr", ReservierungLfdNr)
            cmd.Parameters.AddWithValue("@Art", Art)
            ' Remembering the state lets a caller that already holds the connection open keep it
            ' open after this call.
            Dim wasClosed As Boolean = Connection.State = Global.System.Data.ConnectionState.Closed
            If wasClosed Then Connection.Open()
            Try
                Return CInt(cmd.ExecuteScalar())
            Finally
                If wasClosed Then Connection.Close()
            End Try
        End Function
    End Class
End Namespace
