Imports System.Data.SqlClient

''' <summary>Register helpers of the book trade: what a scanned key is, and the receipts of a second register database.</summary>
Public Class BelleTraSpezial
    ''' <summary>The kinds of key the till tells apart (values of LiBraSBiblio.WhichKeyType).</summary>
    Public Enum eKeysSatzTyp
        ReservierungsKundenKarte = LiBraSBiblio.WhichKeyType.eIsReservierungsnummer
    End Enum

    ''' <summary>The kind of key (LiBraSBiblio.WhichKeyType) as its number.</summary>
    Public Shared Function WhichKey(NR As String, Optional Liefer0BeiUnbekannt As Boolean = False) As Integer
        Return LiBraSBiblio.modArtikel.WhichKey(NR, Liefer0BeiUnbekannt)
    End Function

    ''' <summary>Today's receipts of the second register database (setting ConnectionStringDb2); Nothing without one.</summary>
    Public Shared Function GetBelegeFromZweiteDB() As DataTable
        Dim Verbindung As String = globalVorgaben.ConnectionStringDb2
        If String.IsNullOrEmpty(Verbindung) Then Return Nothing
        Using con As New SqlConnection(Verbindung)
            Dim cmd As New SqlCommand("SELECT * FROM KassenBelege WHERE Datum >= @Heute AND Geparkt = 0 ORDER BY KassenNr, BelegNr", con)
            cmd.Parameters.Add("@Heute", SqlDbType.DateTime).Value = Date.Today
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function
End Class
