' STAND-IN for the Fiskaly cloud TSE client (Belletra.POS.FiskalyConnector). The real client talks to
' the Fiskaly signing service over the internet; that service can't be had here. This stand-in signs
' nothing and reaches no server: it knows no TSS, no transaction and no TAR export, so the DSFinV-K
' export writes its "NOTFOUND" TSE rows and logs the TAR download as not started. Compiled into
' 075_BelletraPOS (BelletraPOS.vbproj links this file); only the members the callers use.
Namespace FiskalyConnector
    Partial Public MustInherit Class FiskalyClient
        Public Enum ActionType
            active
            finished
            cancelation
        End Enum

        ''' <summary>The TSS version a TSE GUID belongs to: read from Kasse_TSE_Kopf (2 and up = V2).</summary>
        Public Shared Function GetTssVersionByTseGUid(TseGuid As String) As Basis.GlobaleVariablen.TssVersionType
            Dim cmd As New SqlClient.SqlCommand("SELECT TseInternalVersionNumber FROM Kasse_TSE_Kopf WHERE TseGUID = @guid")
            cmd.Parameters.AddWithValue("@guid", If(TseGuid, ""))
            Dim v As Object = Nothing
            Try
                v = Quatero.Basis.Datenbank.SQLConnect.GetOneValue(cmd)
            Catch
            End Try
            If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CInt(v) < 2 Then Return Basis.GlobaleVariablen.TssVersionType.TssVersionV1
            Return Basis.GlobaleVariablen.TssVersionType.TssVersionV2
        End Function

        Public Shared Function getFiskalyClient(Version As Basis.GlobaleVariablen.TssVersionType) As FiskalyClient
            Return Dsfinvk.DSFinVK_DataHandler.getKassenSichV_Client(Version)
        End Function

        ''' <summary>No signing service here: no TSS is known.</summary>
        Public Function GetTSS(TssId As String) As Datenklassen.FiskalyTss
            Return Nothing
        End Function

        ''' <summary>No signing service here: no transaction is known.</summary>
        Public Function GetTransaction(TransactionId As String, TssId As String) As Datenklassen.FiskalyTransaction
            Return Nothing
        End Function

        ''' <summary>Only reached with a transaction from GetTransaction, which this stand-in never hands out.</summary>
        Public Function SaveTransactionToDB(KassenNr As Integer, BelegNr As Integer, Transaction As Datenklassen.FiskalyTransaction) As tblKasse_TSE_Daten.Kasse_TSE_DatenRow
            Throw New NotSupportedException("Fiskaly stand-in: no signed transaction to save.")
        End Function

        ''' <summary>No signing service here: no TAR export is started (Nothing).</summary>
        Public Function CreateTarExport(TssId As String, ClientId As String, Von As Date, Bis As Date, SavePath As String, TransactionNumber As String, Options As Object) As Datenklassen.FiskalyExport
            Return Nothing
        End Function

        Public Function GetTarExport(TssId As String, ExportId As String) As Datenklassen.FiskalyExport
            Return Nothing
        End Function

        Public Function DownlaodTarExport(TssId As String, ExportId As String, SavePath As String, FileName As String) As Boolean
            Return False
        End Function
    End Class

    Public Class FiskalyClientV1
        Inherits FiskalyClient
    End Class

    Public Class FiskalyClientV2
        Inherits FiskalyClient
    End Class

    Namespace Datenklassen
        Partial Public Class FiskalyTss
            Public Property Id As String
            Public Property Certificate As String
            Public Property CertificateSerial As String
            Public Property PublicKey As String
            Public Property SerialNumber As String
            Public Property SignatureAlgorithm As String
            Public Property SignatureTimestampFormat As String
            Public Property TransactionDataEncoding As String
        End Class

        Partial Public Class FiskalyTransaction
        End Class

        Public Class FiskalyExport
            Public Property Id As String
            Public Property State As String
        End Class
    End Namespace
End Namespace
