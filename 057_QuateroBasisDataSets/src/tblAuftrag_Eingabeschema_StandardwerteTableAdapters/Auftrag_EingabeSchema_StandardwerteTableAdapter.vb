' Keeps one SqlDataAdapter whose select returns the default-value rows of a single SchemaID.
' GetDataBySchemaID sets that ID and fills a new typed table, and Update sends the added, modified
' and deleted rows through the commands built in the constructor. All commands share the
' connection created there, which the adapter opens and closes around each Fill or Update.
Imports System.Data.SqlClient

Namespace tblAuftrag_Eingabeschema_StandardwerteTableAdapters

    ''' <summary>
    ''' Reads the default values of input-schema controls (table
    ''' Auftrag_EingabeSchema_Standardwerte) of one SchemaID and saves the rows of
    ''' tblAuftrag_Eingabeschema_Standardwerte by SchemaID and ControlID, on the connection of
    ''' setting DBConnect.
    ''' </summary>
    Public Class Auftrag_EingabeSchema_StandardwerteTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            m_Adapter.SelectCommand = New SqlCommand("SELECT SchemaID, ControlID, Standardwert FROM Auftrag_EingabeSchema_Standardwerte WHERE SchemaID = @SchemaID", con)
            m_Adapter.SelectCommand.Parameters.Add("@SchemaID", SqlDbType.Int)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO Auftrag_EingabeSchema_Standardwerte (SchemaID, ControlID, Standardwert) VALUES (@SchemaID, @ControlID, @Standardwert)", con)
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE Auftrag_EingabeSchema_Standardwerte SET SchemaID = @SchemaID, ControlID = @ControlID, Standardwert = @Standardwert WHERE SchemaID = @Original_SchemaID AND ControlID = @Original_ControlID", con)
            m_Adapter.DeleteCommand = New SqlCommand("DELETE FROM Auftrag_EingabeSchema_Standardwerte WHERE SchemaID = @Original_SchemaID AND ControlID = @Original_ControlID", con)
            ' Insert and update read the current row values through these three parameters.
            ' Standardwert is sent as NText, with its length taken from the value.
            For Each cmd As SqlCommand In {m_Adapter.InsertCommand, m_Adapter.UpdateCommand}
                cmd.Parameters.Add("@SchemaID", SqlDbType.Int, 0, "SchemaID")
                cmd.Parameters.Add("@ControlID", SqlDbType.Int, 0, "ControlID")
                cmd.Parameters.Add("@Standardwert", SqlDbType.NText, 0, "Standardwert")
            Next
            ' Update and delete locate the row by its SchemaID and ControlID as loaded, so an
            ' edited key still updates the record it came from. A match on no record raises a
            ' DBConcurrencyException.
            For Each cmd As SqlCommand In {m_Adapter.UpdateCommand, m_Adapter.DeleteCommand}
                cmd.Parameters.Add("@Original_SchemaID", SqlDbType.Int, 0, "SchemaID").SourceVersion = DataRowVersion.Original
                cmd.Parameters.Add("@Original_ControlID", SqlDbType.Int, 0, "ControlID").SourceVersion = DataRowVersion.Original
            Next
        End Sub

        Public Function GetDataBySchemaID(ByVal SchemaID As Integer) As tblAuftrag_Eingabeschema_Standardwerte.Auftrag_EingabeSchema_StandardwerteDataTable
            ' For example, SchemaID 4 fills a new table with the default values of that schema's
            ' controls, and no order is requested.
            m_Adapter.SelectCommand.Parameters("@SchemaID").Value = SchemaID
            Dim table As New tblAuftrag_Eingabeschema_Standardwerte.Auftrag_EingabeSchema_StandardwerteDataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function Update(ByVal dataTable As tblAuftrag_Eingabeschema_Standardwerte.Auftrag_EingabeSchema_StandardwerteDataTable) As Integer
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
