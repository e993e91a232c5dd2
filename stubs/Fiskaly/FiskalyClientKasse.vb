' STAND-IN (part of the Fiskaly client stand-in, see FiskalyConnector.vb): the cash desk's (021) calls
' at its start and closing. No signing service is reachable here: no TSS is created and no open
' transaction is listed (Nothing); the client id and the TSS header row come from the local database.
Namespace FiskalyConnector
    Partial Public Class FiskalyClient
        ''' <summary>The state a transaction list is filtered by.</summary>
        Public Enum TransactionState
            STARTED
        End Enum

        ''' <summary>No signing service here: no transaction is listed.</summary>
        Public Function ListTransactions(TssId As String, State As TransactionState) As List(Of Datenklassen.FiskalyTransaction)
            Return Nothing
        End Function

        ''' <summary>No signing service here: no TSS is created.</summary>
        Public Function GetOrCreateTss(Bezeichnung As String) As Datenklassen.FiskalyTss
            Return Nothing
        End Function

        ''' <summary>The name a new TSS gets: the program's installation id.</summary>
        Public Function getTSSBezeichnung() As String
            Return Basis.Variables.GlobalVar.ProgID
        End Function

        ''' <summary>The TSE client of a register: its ClientGuid in Kassen ("" without one).</summary>
        Public Function getClientId(KassenNr As Integer) As String
            Dim cmd As New SqlClient.SqlCommand("SELECT ClientGuid FROM Kassen WHERE KassenNr = @KassenNr")
            cmd.Parameters.AddWithValue("@KassenNr", KassenNr)
            Dim v As Object = Quatero.Basis.Datenbank.SQLConnect.GetOneValue(cmd)
            Return If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
        End Function

        ''' <summary>Notes a TSS in Kasse_TSE_Kopf with its internal version (the rest is not kept here).</summary>
        Public Function CreateTssDbEntry(TssId As String, Version As String, InternalVersion As Integer, Bemerkung As String, Zusatz As String) As Boolean
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO Kasse_TSE_Kopf (TseGUID, TseInternalVersionNumber) VALUES (@guid, @v)")
            cmd.Parameters.AddWithValue("@guid", TssId)
            cmd.Parameters.AddWithValue("@v", InternalVersion)
            Quatero.Basis.Datenbank.SQLConnect.GetOneValue(cmd)
            Return True
        End Function
    End Class

    Namespace Datenklassen
        Partial Public Class FiskalyTss
            Public Property Version As String = ""
            Public Property LibrasInternalVersion As Integer
        End Class

        Partial Public Class FiskalyTransaction
            Public Property State As String = ""
        End Class
    End Namespace
End Namespace
