' Provides shared database helpers for the measurement sheets of an order. One transfers summed
' measured quantities into the order's positions and offer positions, one checks whether any
' sheets exist, and one deletes measurement data for a whole order or for a single sheet. The
' transfer opens its own connection, while the check and the delete run on a connection supplied
' by the caller. None of the statements share a transaction.
Imports Quatero.Basis.Datenbank
Imports System.Data
Imports System.Data.SqlClient
Public Class evrovanProjektauftragAufmass
    ''' <summary>
    ''' AufmassMengen in Auftrag Position schreiben
    ''' </summary>
    Public Shared Function AufmassMengenInPositionenEintragen(ByVal AuftragNr As String) As Boolean
        Dim objCMD As New SqlCommand
        Using con As SqlConnection = SqlConnect.GetSqlConNeu
            objCMD.Connection = con
            objCMD.CommandType = CommandType.Text
            ' A Nothing order number is sent as an empty string, so the parameter always carries a
            ' value.
            objCMD.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
            Try
                ' Both position tables are reset first, so positions that no longer appear in
                ' SAuftragAufmassSummen end with flag and quantity 0. Afterwards, matched
                ' positions get flag 1 and their summed quantity per LfdZaehler. A failure after
                ' the resets leaves them applied, shows a message box and returns False.
                objCMD.CommandText = "UPDATE Auftrag_Positionen SET VonAufmassBlätter=0,MengeAufmass=0 WHERE AuftragNr=@AuftragNr AND VonAufmassBlätter<>0"
                objCMD.ExecuteNonQuery()
                objCMD.CommandText = "UPDATE Auftrag_Positionen_Angebot SET VonAufmassBlätter=0,MengeAufmass=0 WHERE AuftragNr=@AuftragNr AND VonAufmassBlätter<>0"
                objCMD.ExecuteNonQuery()
                objCMD.CommandText = "UPDATE Auftrag_Positionen SET Auftrag_Positionen.VonAufmassBlätter=1, " &
                    "Auftrag_Positionen.MengeAufmass=SAuftragAufmassSummen.SumMenge FROM Auftrag_Positionen INNER JOIN " &
                                     "SAuftragAufmassSummen " &
                                     "ON Auftrag_Positionen.AuftragNr=SAuftragAufmassSummen.AuftragNr " &
                                     "AND Auftrag_Positionen.LfdZaehler=SAuftragAufmassSummen.LfdZaehler WHERE Auftrag_Positionen.AuftragNr=@AuftragNr"
                objCMD.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                MsgBox("Fehler bei Übernahme der Aufmaßmengen: " & ex.Message)
                Return False
            Finally
                con.Close()
            End Try

        End Using
    End Function
    ''' <summary>
    ''' Prüft ob Aufmaßblätter für Auftrag NR vorhanden sind
    ''' </summary>
    ''' <param name="C">Connection</param>
    ''' <param name="AuftragNr">Auftragnummer</param>
    ''' <returns>True wenn Auftrag eine Aufmaß hat, ansonsten FALSE</returns>
    Public Shared Function ExistAufmassBlätter(ByVal C As SqlConnection, ByVal AuftragNr As String) As Boolean
        ' Reads all sheets of the order through a table adapter on the given connection and
        ' reports whether at least one exists.
        Dim A As New tblAuftrag_AufmassTableAdapters.Auftrag_AufmaßTableAdapter(C)
        Dim D As tblAuftrag_Aufmass.Auftrag_AufmaßDataTable
        D = A.GetDataByAuftragNr(AuftragNr)
        If D.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Shared Sub DeleteAufmassdaten(ByVal C As SqlConnection, ByVal AuftragNr As String, Optional ByVal BlattNr As String = "")
        Dim CMD As New SqlClient.SqlCommand

        CMD.CommandType = CommandType.Text
        CMD.Connection = C
        CMD.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
        CMD.Parameters.AddWithValue("@BlattNr", If(BlattNr, ""))
        CMD.CommandText = "DELETE FROM Auftrag_Aufmass_Mengen_Details WHERE AuftragNr=@AuftragNr AND (BlattNr=@BlattNr OR ''=@BlattNr)"
        CMD.ExecuteNonQuery()
        CMD.CommandText = "DELETE FROM Auftrag_Aufmaß_Mengen WHERE Aufmaß_Mengen_AuftragNr=@AuftragNr AND (BlattNr=@BlattNr OR ''=@BlattNr)"
        CMD.ExecuteNonQuery()
        CMD.CommandText = "DELETE FROM Auftrag_Aufmaß WHERE Aufmass_AuftragNr=@AuftragNr AND (BlattNr=@BlattNr OR ''=@BlattNr)"
        CMD.ExecuteNonQuery()
    End Sub
End Class
