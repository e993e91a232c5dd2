' Holds one SqlDataAdapter for the header rows. The constructor prepares insert, update and delete
' on one connection, Query rewrites the select text and its positional parameters on each read,
' and GetMaxSchemaID borrows the same connection for a scalar query. Headers are keyed by SchemaID
' alone, and because the insert sends SchemaID from the row, each new row must already carry its
' SchemaID.
Imports System.Data.SqlClient

Namespace tblAuftrag_EingabeSchema_KopfTableAdapters

    ''' <summary>
    ''' Reads the input-schema headers (table Auftrag_EingabeSchema_Kopf) of one Modul and Ansicht
    ''' or one SchemaID, gives the highest SchemaID, and saves header rows by SchemaID, on the
    ''' connection of setting DBConnect.
    ''' </summary>
    Public Class Auftrag_EingabeSchema_KopfTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' This is the shared column list, and each read method appends its own WHERE to it.
        ''' </summary>
        Private Const Columns As String = "SELECT Modul, Ansicht, SchemaID, Bezeichnung, AlsDefaultSchema FROM Auftrag_EingabeSchema_Kopf"
        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            m_Adapter.SelectCommand = New SqlCommand("", con)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO Auftrag_EingabeSchema_Kopf (Modul, Ansicht, SchemaID, Bezeichnung, AlsDefaultSchema) VALUES (@Modul, @Ansicht, @SchemaID, @Bezeichnung, @AlsDefaultSchema)", con)
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE Auftrag_EingabeSchema_Kopf SET Modul = @Modul, Ansicht = @Ansicht, SchemaID = @SchemaID, Bezeichnung = @Bezeichnung, AlsDefaultSchema = @AlsDefaultSchema WHERE SchemaID = @Original_SchemaID", con)
            For Each cmd As SqlCommand In {m_Adapter.InsertCommand, m_Adapter.UpdateCommand}
                cmd.Parameters.Add("@Modul", SqlDbType.Int, 0, "Modul")
                cmd.Parameters.Add("@Ansicht", SqlDbType.Int, 0, "Ansicht")
                cmd.Parameters.Add("@SchemaID", SqlDbType.Int, 0, "SchemaID")
                cmd.Parameters.Add("@Bezeichnung", SqlDbType.VarChar, 0, "Bezeichnung")
                cmd.Parameters.Add("@AlsDefaultSchema", SqlDbType.Bit, 0, "AlsDefaultSchema")
            Next
            ' Only the update gets the original key, since the insert has no WHERE. Matching on
            ' the loaded SchemaID lets a row whose SchemaID was edited still update its old
            ' record.
            m_Adapter.UpdateCommand.Parameters.Add("@Original_SchemaID", SqlDbType.Int, 0, "SchemaID").SourceVersion = DataRowVersion.Original
            m_Adapter.DeleteCommand = New SqlCommand("DELETE FROM Auftrag_EingabeSchema_Kopf WHERE SchemaID = @Original_SchemaID", con)
            m_Adapter.DeleteCommand.Parameters.Add("@Original_SchemaID", SqlDbType.Int, 0, "SchemaID").SourceVersion = DataRowVersion.Original
        End Sub

        Private Function Query(ByVal sql As String, ByVal ParamArray values() As Integer) As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
            m_Adapter.SelectCommand.CommandText = sql
            ' Clearing first drops the parameters of the previous read, so a call with one value
            ' never sends a leftover @p1.
            m_Adapter.SelectCommand.Parameters.Clear()
            For i As Integer = 0 To values.Length - 1
                ' Parameters are named by position: GetDataByModul_Ansicht(2, 5) gives @p0 = 2 and
                ' @p1 = 5, matching @p0 and @p1 in the text.
                m_Adapter.SelectCommand.Parameters.Add("@p" & i, SqlDbType.Int).Value = values(i)
            Next
            Dim table As New tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function GetDataByModul_Ansicht(ByVal Modul As Integer, ByVal Ansicht As Integer) As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
            Return Query(Columns & " WHERE Modul = @p0 AND Ansicht = @p1", Modul, Ansicht)
        End Function

        Public Function GetDataBySchemaID(ByVal SchemaID As Integer) As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable
            Return Query(Columns & " WHERE SchemaID = @p0", SchemaID)
        End Function

        ''' <summary>Nothing while the table is empty.</summary>
        Public Function GetMaxSchemaID() As Integer?
            Dim cmd As New SqlCommand("SELECT MAX(SchemaID) FROM Auftrag_EingabeSchema_Kopf", m_Adapter.SelectCommand.Connection)
            ' The adapter leaves its connection closed between fills, so it is opened here and
            ' closed in Finally even when the query fails.
            cmd.Connection.Open()
            Try
                Dim value As Object = cmd.ExecuteScalar()
                ' MAX over an empty table yields one NULL row, which arrives as DBNull and becomes
                ' Nothing. With SchemaIDs 1, 3 and 7 the result is 7.
                If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
                Return CInt(value)
            Finally
                cmd.Connection.Close()
            End Try
        End Function

        Public Function Update(ByVal dataTable As tblAuftrag_EingabeSchema_Kopf.Auftrag_EingabeSchema_KopfDataTable) As Integer
            Return m_Adapter.Update(dataTable)
        End Function

        Public Function Update(ByVal dataRow As DataRow) As Integer
            ' Wrapping the row in an array writes just that row according to its RowState and
            ' leaves the other rows of its table pending.
            Return m_Adapter.Update(New DataRow() {dataRow})
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
