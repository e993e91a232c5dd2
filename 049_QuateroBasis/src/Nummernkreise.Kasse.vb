Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank

''' <summary>
''' The lock of a register's receipt numbers while one till takes the next number: a row of
''' Kasse_NummernkreisSperre per locked register, so every till sees it.
''' </summary>
Partial Public Class Nummernkreise
    Private Shared Function KasseBefehl(Sql As String, KassenNr As Integer) As SqlCommand
        Dim cmd As New SqlCommand(Sql)
        cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
        Return cmd
    End Function

    Public Shared Function isLockedKasse(KassenNr As Integer) As Boolean
        Return CInt(SqlConnect.GetOneValue(KasseBefehl("SELECT COUNT(*) FROM Kasse_NummernkreisSperre WHERE KassenNr = @KassenNr", KassenNr))) > 0
    End Function

    Public Shared Sub LockKasse(KassenNr As Integer)
        SqlConnect.GetOneValue(KasseBefehl("DELETE FROM Kasse_NummernkreisSperre WHERE KassenNr = @KassenNr; INSERT INTO Kasse_NummernkreisSperre (KassenNr, GesperrtSeit) VALUES (@KassenNr, GETDATE())", KassenNr))
    End Sub

    Public Shared Sub UnlockKasse(KassenNr As Integer)
        SqlConnect.GetOneValue(KasseBefehl("DELETE FROM Kasse_NummernkreisSperre WHERE KassenNr = @KassenNr", KassenNr))
    End Sub
End Class
