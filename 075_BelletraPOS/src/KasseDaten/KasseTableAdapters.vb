Imports System.Data.SqlClient

' The two register TableAdapters the DSFinV-K export calls and that no file holds: only the queries
' it uses, on the connection of the register tables (My.Settings.DBConnect).
Namespace Kasse_AbschlussDatenTableAdapters
    Public Class Kasse_AbschlussDatenTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>The closings of one register that fall into the date range (by their end date).</summary>
        Public Function GetData_KasseNrUndDatum(KasseNr As Integer, VonDatum As Date?, BisDatum As Date?) As Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable
            Dim cmd As New SqlCommand("SELECT * FROM Kasse_AbschlussDaten WHERE Kasse = @KasseNr AND BisDatum >= @VonDatum AND BisDatum <= @BisDatum ORDER BY AbschlussNr")
            cmd.Parameters.Add("@KasseNr", SqlDbType.Int).Value = KasseNr
            cmd.Parameters.Add("@VonDatum", SqlDbType.DateTime).Value = If(VonDatum, CType(DBNull.Value, Object))
            cmd.Parameters.Add("@BisDatum", SqlDbType.DateTime).Value = If(BisDatum, CType(DBNull.Value, Object))
            Return KasseAdapter.Fill(cmd, New Kasse_AbschlussDaten.Kasse_AbschlussDatenDataTable)
        End Function
    End Class
End Namespace

Namespace tblKasse_TSE_DatenTableAdapters
    Public Class Kasse_TSE_DatenTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>The signature of one receipt: register, receipt number and TSE transaction.</summary>
        Public Function GetDataByBelegDaten(KassenNr As Integer, BelegNr As Integer, TransaktionsGUID As String) As tblKasse_TSE_Daten.Kasse_TSE_DatenDataTable
            Dim cmd As New SqlCommand("SELECT * FROM Kasse_TSE_Daten WHERE KassenNr = @KassenNr AND BelegNr = @BelegNr AND TransaktionsGUID = @TransaktionsGUID")
            cmd.Parameters.Add("@KassenNr", SqlDbType.Int).Value = KassenNr
            cmd.Parameters.Add("@BelegNr", SqlDbType.Int).Value = BelegNr
            cmd.Parameters.Add("@TransaktionsGUID", SqlDbType.NVarChar).Value = If(TransaktionsGUID, "")
            Return KasseAdapter.Fill(cmd, New tblKasse_TSE_Daten.Kasse_TSE_DatenDataTable)
        End Function
    End Class
End Namespace

Friend Module KasseAdapter
    ''' <summary>Fills the typed table from the command on the register tables' connection; extra columns are left out.</summary>
    Friend Function Fill(Of T As DataTable)(cmd As SqlCommand, table As T) As T
        Using con As New SqlConnection(My.Settings.DBConnect)
            cmd.Connection = con
            Using da As New SqlDataAdapter(cmd)
                da.MissingSchemaAction = MissingSchemaAction.Ignore
                da.Fill(table)
            End Using
        End Using
        Return table
    End Function
End Module
