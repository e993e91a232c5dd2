' Exposes a SQL CLR procedure that fetches the Warenkorb DataSet for a session from the OCI web
' service and streams it to the SQL caller as one six-column result set.
Option Explicit On 
Option Strict On

Imports Microsoft.SqlServer.Server


Partial Public Class BrinoTec

    <SqlProcedure()> _
Public Shared Sub OCI_GetWarenKorb(ByVal SessionID As SqlTypes.SqlInt32)
        Dim ws As New OCI.WebService()
        Dim ds As System.Data.DataSet

        ' SessionID.Value throws SqlNullValueException when the caller passes NULL, so a NULL
        ' session never reaches the service.
        ds = ws.GetWarenkorb(SessionID.Value)


        ' A DataTableReader over a DataSet starts on its first table, and Read never moves on to
        ' the next one, so only that table is streamed. Its columns must come in the order String,
        ' Single, Int32, Double, Int32, String, or the typed getters below throw.
        Dim dtr As System.Data.DataTableReader = ds.CreateDataReader()
        Dim BestellNummer As SqlMetaData = New SqlMetaData("BestellNummer", SqlDbType.NVarChar, 20)
        Dim Menge As SqlMetaData = New SqlMetaData("Menge", SqlDbType.Real)
        Dim Preiseinheit As SqlMetaData = New SqlMetaData("Preiseinheit", SqlDbType.Int)
        Dim EK As SqlMetaData = New SqlMetaData("EK", SqlDbType.Float)
        Dim Warenkorbnummer As SqlMetaData = New SqlMetaData("Warenkorbnummer", SqlDbType.Int)
        Dim Bezeichnung As SqlMetaData = New SqlMetaData("Bezeichnung", SqlDbType.NVarChar, -1)
        ' One record object is reused for every row; SendResultsRow sends its current values, and
        ' each loop pass overwrites all six slots before sending.
        Dim sqlRec As SqlDataRecord = New SqlDataRecord(New SqlMetaData() {BestellNummer, Menge, Preiseinheit, EK, Warenkorbnummer, Bezeichnung})
        SqlContext.Pipe.SendResultsStart(sqlRec)
        While dtr.Read()
            sqlRec.SetString(0, dtr.GetString(0))
            sqlRec.SetFloat(1, dtr.GetFloat(1))
            sqlRec.SetInt32(2, dtr.GetInt32(2))
            sqlRec.SetSqlDouble(3, dtr.GetDouble(3))
            sqlRec.SetInt32(4, dtr.GetInt32(4))
            sqlRec.SetString(5, dtr.GetString(5))
            SqlContext.Pipe.SendResultsRow(sqlRec)
        End While
        ' Closes the result set; with no rows the caller still receives an empty result set with
        ' these six columns.
        SqlContext.Pipe.SendResultsEnd()
    End Sub

End Class
