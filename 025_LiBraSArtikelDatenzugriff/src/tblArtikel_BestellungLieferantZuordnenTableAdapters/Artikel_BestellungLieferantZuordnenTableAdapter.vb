' Reads and saves supplier order assignments through one SqlDataAdapter and one SqlConnection that
' the instance owns and disposes. The constructor fixes the insert, update and delete commands,
' which are keyed by LieferantNr. Each read builds a new SelectCommand through Lesen, and Update
' sends the changed rows of a table back through the fixed commands.
Imports System.Data.SqlClient

Namespace tblArtikel_BestellungLieferantZuordnenTableAdapters

    ''' <summary>Reads and writes which supplier orders to a supplier go to.</summary>
    Partial Public Class Artikel_BestellungLieferantZuordnenTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' Not opened here; Fill and Update open it when it is closed and close it again.
        ''' </summary>
        Private ReadOnly _connection As New SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString)
        Private ReadOnly _adapter As New SqlDataAdapter

        Public Sub New()
            _adapter.InsertCommand = New SqlCommand("INSERT INTO [Artikel_BestellungLieferantZuordnen] ([LieferantNr], [BestBeiLieferant]) VALUES (@LieferantNr, @BestBeiLieferant)", _connection)
            _adapter.InsertCommand.Parameters.Add(New SqlParameter("@LieferantNr", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "LieferantNr", DataRowVersion.Current, Nothing))
            _adapter.InsertCommand.Parameters.Add(New SqlParameter("@BestBeiLieferant", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "BestBeiLieferant", DataRowVersion.Current, Nothing))
            ' The WHERE uses the original LieferantNr, so a row can change its key. A row loaded
            ' with 5 and changed to 7 runs SET LieferantNr = 7 WHERE LieferantNr = 5, and every
            ' table row with number 5 is affected.
            _adapter.UpdateCommand = New SqlCommand("UPDATE [Artikel_BestellungLieferantZuordnen] SET [LieferantNr] = @LieferantNr, [BestBeiLieferant] = @BestBeiLieferant WHERE [LieferantNr] = @Original_LieferantNr", _connection)
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@LieferantNr", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "LieferantNr", DataRowVersion.Current, Nothing))
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@BestBeiLieferant", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "BestBeiLieferant", DataRowVersion.Current, Nothing))
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Original_LieferantNr", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "LieferantNr", DataRowVersion.Original, Nothing))
            ' A deleted row has no current version, so the key is read from its original version.
            _adapter.DeleteCommand = New SqlCommand("DELETE FROM [Artikel_BestellungLieferantZuordnen] WHERE [LieferantNr] = @Original_LieferantNr", _connection)
            _adapter.DeleteCommand.Parameters.Add(New SqlParameter("@Original_LieferantNr", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "LieferantNr", DataRowVersion.Original, Nothing))
        End Sub

        Private Function Lesen(Sql As String, ParamArray Werte() As SqlParameter) As tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenDataTable
            Dim dataTable As New tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenDataTable
            ' Each read replaces the SelectCommand. GetData passes no parameters, so AddRange gets
            ' an empty array.
            _adapter.SelectCommand = New SqlCommand(Sql, _connection)
            _adapter.SelectCommand.Parameters.AddRange(Werte)
            _adapter.Fill(dataTable)
            Return dataTable
        End Function

        Public Function GetData() As tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenDataTable
            Return Lesen("SELECT [LieferantNr], [BestBeiLieferant] FROM [Artikel_BestellungLieferantZuordnen]")
        End Function

        Public Function GetDataByLieferantNr(ByVal LieferantNr As Integer) As tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenDataTable
            Return Lesen("SELECT [LieferantNr], [BestBeiLieferant] FROM [Artikel_BestellungLieferantZuordnen] WHERE [LieferantNr] = @LieferantNr", New SqlParameter("@LieferantNr", LieferantNr))
        End Function

        Public Function Update(ByVal dataTable As tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenDataTable) As Integer
            Return _adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' The single-line If covers both statements after Then, so the adapter and the
            ' connection are disposed only when disposing is True.
            If disposing Then _adapter.Dispose() : _connection.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
