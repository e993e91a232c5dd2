Imports System.Data.SqlClient

''' <summary>
''' The filter of the till transaction list (clsKasseVorgangsListeDruck): the period and the tills
''' of the receipts, and, where ZahlungsartenFiltern is set and SELECT_ALL is not, only receipts
''' paid in one of the chosen payment kinds. Cash deposits (VorgangsArt 8) and withdrawals (7) can
''' be left out or printed alone.
''' </summary>
Public Class clsKasseVorgangsListeParameter

    Public Property VonDatum As DateTime
    Public Property BisDatum As DateTime
    Public Property KassenNr_Von As Integer
    Public Property KassenNr_Bis As Integer
    Public Property ZahlungsartenFiltern As Boolean
    Public Property SELECT_ALL As Boolean
    Public Property SELECT_Barzahlung As Boolean
    Public Property SELECT_Lastschrift As Boolean
    Public Property SELECT_Kreditkarte As Boolean
    Public Property SELECT_Telecash As Boolean
    Public Property SELECT_Bücherscheck As Boolean
    Public Property SELECT_Geldkarte As Boolean
    Public Property SELECT_Maestro As Boolean
    Public Property EinUndAuszahlungNichtAusgeben As Boolean
    Public Property NurEinUndAuszahlungenAusgeben As Boolean

    Public Sub New(ByVal VonDatum As DateTime, ByVal BisDatum As DateTime, ByVal KassenNr_Von As Integer, ByVal KassenNr_Bis As Integer, ByVal ZahlungsartenFiltern As Boolean)
        Me.VonDatum = VonDatum
        Me.BisDatum = BisDatum
        Me.KassenNr_Von = KassenNr_Von
        Me.KassenNr_Bis = KassenNr_Bis
        Me.ZahlungsartenFiltern = ZahlungsartenFiltern
    End Sub

    ''' <summary>The payment kinds (Kassenzahlungen.ZahlungsArt) chosen: 0 cash, 1 direct debit, 2 credit card, 3 EC terminal, 6 book voucher, 8 cash card, 9 Maestro.</summary>
    Private Function Zahlungsarten() As List(Of Integer)
        Dim arten As New List(Of Integer)
        If SELECT_Barzahlung Then arten.Add(0)
        If SELECT_Lastschrift Then arten.Add(1)
        If SELECT_Kreditkarte Then arten.Add(2)
        If SELECT_Telecash Then arten.Add(3)
        If SELECT_Bücherscheck Then arten.Add(6)
        If SELECT_Geldkarte Then arten.Add(8)
        If SELECT_Maestro Then arten.Add(9)
        Return arten
    End Function

    ''' <summary>The command on the given open connection that returns the transactions of the filter as table "Vorgänge".</summary>
    Public Function CreateSQLCommand(ByVal Connection As SqlConnection) As SqlCommand
        Dim cmd As SqlCommand = Connection.CreateCommand
        Dim sql As String = "SELECT KassenVorgänge.*, KassenBelege.Datum FROM KassenVorgänge INNER JOIN KassenBelege" &
            " ON KassenBelege.KassenNr = KassenVorgänge.KassenNr AND KassenBelege.BelegNr = KassenVorgänge.BelegNr" &
            " WHERE KassenBelege.Datum >= @VonDatum AND KassenBelege.Datum <= @BisDatum" &
            " AND KassenBelege.KassenNr >= @KassenVon AND KassenBelege.KassenNr <= @KassenBis"
        cmd.Parameters.Add("@VonDatum", SqlDbType.DateTime).Value = VonDatum
        cmd.Parameters.Add("@BisDatum", SqlDbType.DateTime).Value = BisDatum
        cmd.Parameters.Add("@KassenVon", SqlDbType.Int).Value = KassenNr_Von
        cmd.Parameters.Add("@KassenBis", SqlDbType.Int).Value = KassenNr_Bis
        If ZahlungsartenFiltern AndAlso Not SELECT_ALL Then
            Dim namen As New List(Of String)
            For Each art As Integer In Zahlungsarten()
                namen.Add("@Zahlart" & art)
                cmd.Parameters.Add("@Zahlart" & art, SqlDbType.Int).Value = art
            Next
            If namen.Count = 0 Then namen.Add("NULL")
            sql &= " AND EXISTS (SELECT 1 FROM Kassenzahlungen WHERE Kassenzahlungen.KassenNr = KassenBelege.KassenNr" &
                " AND Kassenzahlungen.BelegNr = KassenBelege.BelegNr AND Kassenzahlungen.ZahlungsArt IN (" & String.Join(", ", namen) & "))"
        End If
        If NurEinUndAuszahlungenAusgeben Then
            sql &= " AND KassenVorgänge.VorgangsArt IN (7, 8)"
        ElseIf EinUndAuszahlungNichtAusgeben Then
            sql &= " AND KassenVorgänge.VorgangsArt NOT IN (7, 8)"
        End If
        cmd.CommandText = sql & " ORDER BY KassenBelege.KassenNr, KassenBelege.BelegNr, KassenVorgänge.LfdNummer"
        Return cmd
    End Function

End Class
