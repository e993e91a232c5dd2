' Calls the stored procedure Kasse_Daten_BelegSeiteZwei_Erzeugen for one register, cashier and
' date range, plus an online voucher flag. A caller constructs the object with the four values and
' then calls KassenAbschlussDatenFuellenZweiteSeite. That call runs on the connection returned by
' Vorgabewerte.SqlConnector.GetSqlCon. It returns no result, and failures appear only as a message
' box.
Imports System.Data.SqlClient
Public Class AbschlussDatenAufbereiten
    Public Property KassenNr As Integer = 1
    ''' <summary>
    ''' The only constructor overwrites this default and the KassenNr default of 1.
    ''' </summary>
    Public Property Kassierer As Integer = Quatero.Kasse.Daten.VorgabenVerwalten.globalVorgaben.Kassierer
    Public Property VonDatum As Date
    Public Property BisDatum As Date
    Public Sub KassenAbschlussDatenFuellenZweiteSeite(Optional OnlineGutscheine As Boolean = False)

        Try

            Dim cmd = New SqlCommand()
            ' 10800 seconds gives the procedure up to three hours.
            cmd.CommandTimeout = 10800
            cmd.Connection = Vorgabewerte.SqlConnector.GetSqlCon
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "Kasse_Daten_BelegSeiteZwei_Erzeugen"
            cmd.Parameters.AddWithValue("@IN_KassenNr", KassenNr)
            cmd.Parameters.AddWithValue("@IN_KassiererNr", Kassierer)
            cmd.Parameters.AddWithValue("@IN_VonDatum", VonDatum)
            cmd.Parameters.AddWithValue("@IN_BisDatum", BisDatum)
            cmd.Parameters.AddWithValue("@IN_IsOnlineGutschein", OnlineGutscheine)

            cmd.ExecuteNonQuery()



        Catch ex As Exception
            ' The exception is shown and swallowed, so the caller cannot tell whether the
            ' procedure ran.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub New(KassenNr As Integer, Kassierer As Integer, VonDatum As Date, BisDatum As Date)
        _KassenNr = KassenNr
        _Kassierer = Kassierer
        _VonDatum = VonDatum
        _BisDatum = BisDatum
    End Sub
End Class
