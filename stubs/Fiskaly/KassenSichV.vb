' STAND-IN (part of the Fiskaly client stand-in, see FiskalyConnector.vb): the register's calls to
' the signing service. No service is reachable here, so no transaction, client or signature is
' made (Nothing), and the register books the receipt as signed later (CreateNotInternetEntry).
Namespace FiskalyConnector
    Partial Public Class FiskalyClient
        Public Function CreateTransaction(KassenNr As Integer, BelegNr As Integer, ClientGuid As String) As Datenklassen.FiskalyTransaction
            Return Nothing
        End Function

        Public Function UpdateTransaction(KassenNr As Integer, BelegNr As Integer, TransactionGuid As String, TssId As String, Action As ActionType) As Datenklassen.FiskalyTransaction
            Return Nothing
        End Function

        Public Function CreateTssClient(KassenNr As Integer) As Datenklassen.FiskalyTssClient
            Return Nothing
        End Function

        ''' <summary>Takes a TSS out of service; no service here, so it stays as it is.</summary>
        Public Function DisableTss(TssId As String, Grund As String) As Boolean
            Return False
        End Function
    End Class

    Namespace Datenklassen
        Partial Public Class FiskalyTransaction
            Public Property Id As String = ""
        End Class

        Public Class FiskalyTssClient
            Public Property Id As String = ""
            Public Property SerialNumber As String = ""
        End Class
    End Namespace
End Namespace

''' <summary>The register's access to the TSE client of the configured TSS version.</summary>
Public Class KassenSichV
    Public Shared Function getClient() As FiskalyConnector.FiskalyClient
        Return FiskalyConnector.FiskalyClient.getFiskalyClient(Basis.Variables.GlobalVar.Fiskaly_TssVersion)
    End Function

    ''' <summary>The TSE client of the given TSS version.</summary>
    Public Shared Function getClient(Version As Basis.GlobaleVariablen.TssVersionType) As FiskalyConnector.FiskalyClient
        Return FiskalyConnector.FiskalyClient.getFiskalyClient(Version)
    End Function

    ''' <summary>Notes a receipt that could not be signed (no service): a Kasse_TSE_Daten row with the signature OFFLINE.</summary>
    Public Shared Function CreateNotInternetEntry(KassenNr As Integer, BelegNr As Integer, TransaktionsGUID As String, Datum As Date) As Boolean
        Try
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO Kasse_TSE_Daten (KassenNr, BelegNr, TransaktionsGUID, Start, Signatur) VALUES (@KassenNr, @BelegNr, @Guid, @Datum, 'OFFLINE')")
            cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
            cmd.Parameters.Add("@BelegNr", SqlDbType.Int).Value = BelegNr
            cmd.Parameters.Add("@Guid", SqlDbType.NVarChar).Value = If(TransaktionsGUID, "")
            cmd.Parameters.Add("@Datum", SqlDbType.DateTime).Value = Datum
            Quatero.Basis.Datenbank.SQLConnect.GetOneValue(cmd)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
