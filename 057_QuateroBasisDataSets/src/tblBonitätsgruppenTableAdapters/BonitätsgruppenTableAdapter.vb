' Keeps one SqlDataAdapter for the credit rating levels, with all four commands built in the
' constructor on a single connection. Query rewrites the select text on each read, and Update
' writes the table's added, changed and deleted rows through the same adapter. The adapter opens
' and closes the connection for each Fill or Update, and it is released when the component is
' disposed.
Imports System.Data.SqlClient

Namespace tblBonitätsgruppenTableAdapters

    ''' <summary>
    ''' Reads the credit rating levels (all, or the one of a Stufe) and saves the rows of tblBonitätsgruppen (by Stufe), on the connection of setting DBConnect.
    ''' </summary>
    Public Class BonitätsgruppenTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            m_Adapter.SelectCommand = New SqlCommand("", con)
            ' Only @Stufe is declared on the select, and Query gives it a value on every call.
            ' Without a WHERE, the parameter is sent but not referenced.
            m_Adapter.SelectCommand.Parameters.Add("@Stufe", SqlDbType.Int)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO Bonitätsgruppen (Stufe, Bezeichnung, Ampelfarbe) VALUES (@Stufe, @Bezeichnung, @Ampelfarbe)", con)
            m_Adapter.InsertCommand.Parameters.Add("@Stufe", SqlDbType.Int, 0, "Stufe")
            m_Adapter.InsertCommand.Parameters.Add("@Bezeichnung", SqlDbType.NVarChar, 0, "Bezeichnung")
            m_Adapter.InsertCommand.Parameters.Add("@Ampelfarbe", SqlDbType.Int, 0, "Ampelfarbe")
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE Bonitätsgruppen SET Stufe = @Stufe, Bezeichnung = @Bezeichnung, Ampelfarbe = @Ampelfarbe WHERE Stufe = @Original_Stufe", con)
            m_Adapter.UpdateCommand.Parameters.Add("@Stufe", SqlDbType.Int, 0, "Stufe")
            m_Adapter.UpdateCommand.Parameters.Add("@Bezeichnung", SqlDbType.NVarChar, 0, "Bezeichnung")
            m_Adapter.UpdateCommand.Parameters.Add("@Ampelfarbe", SqlDbType.Int, 0, "Ampelfarbe")
            ' The original Stufe identifies the record, so a row whose Stufe was edited still
            ' updates the record it was loaded from. If no record matches, a
            ' DBConcurrencyException is raised.
            m_Adapter.UpdateCommand.Parameters.Add("@Original_Stufe", SqlDbType.Int, 0, "Stufe").SourceVersion = DataRowVersion.Original
            m_Adapter.DeleteCommand = New SqlCommand("DELETE FROM Bonitätsgruppen WHERE Stufe = @Original_Stufe", con)
            m_Adapter.DeleteCommand.Parameters.Add("@Original_Stufe", SqlDbType.Int, 0, "Stufe").SourceVersion = DataRowVersion.Original
        End Sub

        Private Function Query(ByVal where As String, ByVal Stufe As Object) As tblBonitätsgruppen.BonitätsgruppenDataTable
            m_Adapter.SelectCommand.CommandText = "SELECT Stufe, Bezeichnung, Ampelfarbe FROM Bonitätsgruppen" & where
            m_Adapter.SelectCommand.Parameters("@Stufe").Value = If(Stufe, DBNull.Value)
            Dim table As New tblBonitätsgruppen.BonitätsgruppenDataTable
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function GetData() As tblBonitätsgruppen.BonitätsgruppenDataTable
            Return Query("", Nothing)
        End Function

        Public Function GetDataByStufe(ByVal Stufe As Integer) As tblBonitätsgruppen.BonitätsgruppenDataTable
            Return Query(" WHERE Stufe = @Stufe", Stufe)
        End Function

        Public Function Update(ByVal dataTable As tblBonitätsgruppen.BonitätsgruppenDataTable) As Integer
            ' Rows are written according to their RowState, and each written row is marked
            ' unchanged afterwards. The result counts the rows written.
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
