' Reads and writes the table Artikel_ReservierungLogTabelle through one SqlDataAdapter whose
' commands all share a single connection built from the LiBraSVVA connection string. The
' constructor sets the insert, update and delete commands once. Lesen replaces the select command
' on each read. Update hands a table's changed rows to the adapter, which picks the command for
' each row by its RowState. Fill and Update open a closed connection themselves and close it again
' afterwards, so no caller has to manage it.
Imports System.Data.SqlClient

Namespace tblArtikel_ReservierungLogTabelleTableAdapters

    ''' <summary>Reads and writes the counter row of the reservation numbers.</summary>
    Partial Public Class Artikel_ReservierungLogTabelleTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly _connection As New SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString)
        Private ReadOnly _adapter As New SqlDataAdapter

        Public Sub New()
            _adapter.InsertCommand = New SqlCommand("INSERT INTO [Artikel_ReservierungLogTabelle] ([ID], [MaxKey]) VALUES (@ID, @MaxKey)", _connection)
            _adapter.InsertCommand.Parameters.Add(New SqlParameter("@ID", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "ID", DataRowVersion.Current, Nothing))
            _adapter.InsertCommand.Parameters.Add(New SqlParameter("@MaxKey", SqlDbType.VarChar, 0, ParameterDirection.Input, False, 0, 0, "MaxKey", DataRowVersion.Current, Nothing))
            ' The WHERE clause uses the row's original ID, so a row whose ID was changed in memory
            ' still finds its stored row; if no row matches, the adapter raises a
            ' DBConcurrencyException.
            _adapter.UpdateCommand = New SqlCommand("UPDATE [Artikel_ReservierungLogTabelle] SET [ID] = @ID, [MaxKey] = @MaxKey WHERE [ID] = @Original_ID", _connection)
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@ID", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "ID", DataRowVersion.Current, Nothing))
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@MaxKey", SqlDbType.VarChar, 0, ParameterDirection.Input, False, 0, 0, "MaxKey", DataRowVersion.Current, Nothing))
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Original_ID", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "ID", DataRowVersion.Original, Nothing))
            _adapter.DeleteCommand = New SqlCommand("DELETE FROM [Artikel_ReservierungLogTabelle] WHERE [ID] = @Original_ID", _connection)
            _adapter.DeleteCommand.Parameters.Add(New SqlParameter("@Original_ID", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "ID", DataRowVersion.Original, Nothing))
        End Sub

        Private Function Lesen(Sql As String, ParamArray Werte() As SqlParameter) As tblArtikel_ReservierungLogTabelle.Artikel_ReservierungLogTabelleDataTable
            Dim dataTable As New tblArtikel_ReservierungLogTabelle.Artikel_ReservierungLogTabelleDataTable
            ' A fresh select command on each call drops the parameters of the previous read; the
            ' SqlParameter objects passed in join its collection, and a SqlParameter can belong to
            ' only one collection at a time.
            _adapter.SelectCommand = New SqlCommand(Sql, _connection)
            _adapter.SelectCommand.Parameters.AddRange(Werte)
            _adapter.Fill(dataTable)
            Return dataTable
        End Function

        Public Function GetData() As tblArtikel_ReservierungLogTabelle.Artikel_ReservierungLogTabelleDataTable
            Return Lesen("SELECT [ID], [MaxKey] FROM [Artikel_ReservierungLogTabelle]")
        End Function

        Public Function Update(ByVal dataTable As tblArtikel_ReservierungLogTabelle.Artikel_ReservierungLogTabelleDataTable) As Integer
            Return _adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' The connection is created and owned by this component, so it is disposed together
            ' with the adapter.
            If disposing Then _adapter.Dispose() : _connection.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
