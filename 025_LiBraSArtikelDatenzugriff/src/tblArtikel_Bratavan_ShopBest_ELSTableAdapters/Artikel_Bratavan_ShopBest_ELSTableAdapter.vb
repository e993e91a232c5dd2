' Reads the shop-order lines, either all of them or filtered on the Verarbeitet flag, and saves or
' removes them through one SqlDataAdapter and one SqlConnection that the instance owns and
' disposes. The write commands are fixed in the constructor and keyed by ID, and each read builds
' a fresh SelectCommand through Lesen. A line is removed by deleting its row in a table read here
' and passing that table to Update.
Imports System.Data.SqlClient

Namespace tblArtikel_Bratavan_ShopBest_ELSTableAdapters

    ''' <summary>Reads and removes the waiting shop-order lines.</summary>
    Partial Public Class Artikel_Bratavan_ShopBest_ELSTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly _connection As New SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString)
        Private ReadOnly _adapter As New SqlDataAdapter

        Public Sub New()
            ' ID is not part of the insert, so a new row's ID value is not sent.
            _adapter.InsertCommand = New SqlCommand("INSERT INTO [Artikel_Bratavan_ShopBest_ELS] ([ELSZeile], [Verarbeitet]) VALUES (@ELSZeile, @Verarbeitet)", _connection)
            _adapter.InsertCommand.Parameters.Add(New SqlParameter("@ELSZeile", SqlDbType.VarChar, 0, ParameterDirection.Input, False, 0, 0, "ELSZeile", DataRowVersion.Current, Nothing))
            _adapter.InsertCommand.Parameters.Add(New SqlParameter("@Verarbeitet", SqlDbType.Bit, 0, ParameterDirection.Input, False, 0, 0, "Verarbeitet", DataRowVersion.Current, Nothing))
            ' Rows are found by their original ID, so update and delete act on the ID the row was
            ' read with.
            _adapter.UpdateCommand = New SqlCommand("UPDATE [Artikel_Bratavan_ShopBest_ELS] SET [ELSZeile] = @ELSZeile, [Verarbeitet] = @Verarbeitet WHERE [ID] = @Original_ID", _connection)
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@ELSZeile", SqlDbType.VarChar, 0, ParameterDirection.Input, False, 0, 0, "ELSZeile", DataRowVersion.Current, Nothing))
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Verarbeitet", SqlDbType.Bit, 0, ParameterDirection.Input, False, 0, 0, "Verarbeitet", DataRowVersion.Current, Nothing))
            _adapter.UpdateCommand.Parameters.Add(New SqlParameter("@Original_ID", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "ID", DataRowVersion.Original, Nothing))
            _adapter.DeleteCommand = New SqlCommand("DELETE FROM [Artikel_Bratavan_ShopBest_ELS] WHERE [ID] = @Original_ID", _connection)
            ' A deleted row only has an original version, which is why the key uses
            ' DataRowVersion.Original.
            _adapter.DeleteCommand.Parameters.Add(New SqlParameter("@Original_ID", SqlDbType.Int, 0, ParameterDirection.Input, False, 0, 0, "ID", DataRowVersion.Original, Nothing))
        End Sub

        Private Function Lesen(Sql As String, ParamArray Werte() As SqlParameter) As tblArtikel_Bratavan_ShopBest_ELS.Artikel_Bratavan_ShopBest_ELSDataTable
            Dim dataTable As New tblArtikel_Bratavan_ShopBest_ELS.Artikel_Bratavan_ShopBest_ELSDataTable
            _adapter.SelectCommand = New SqlCommand(Sql, _connection)
            _adapter.SelectCommand.Parameters.AddRange(Werte)
            _adapter.Fill(dataTable)
            Return dataTable
        End Function

        Public Function GetData() As tblArtikel_Bratavan_ShopBest_ELS.Artikel_Bratavan_ShopBest_ELSDataTable
            Return Lesen("SELECT [ID], [ELSZeile], [Verarbeitet] FROM [Artikel_Bratavan_ShopBest_ELS]")
        End Function

        Public Function GetDataByVerarbeitet(ByVal Verarbeitet As Boolean) As tblArtikel_Bratavan_ShopBest_ELS.Artikel_Bratavan_ShopBest_ELSDataTable
            ' The Boolean goes as a bit parameter, so True selects the rows with Verarbeitet = 1.
            Return Lesen("SELECT [ID], [ELSZeile], [Verarbeitet] FROM [Artikel_Bratavan_ShopBest_ELS] WHERE [Verarbeitet] = @Verarbeitet", New SqlParameter("@Verarbeitet", Verarbeitet))
        End Function

        Public Function Update(ByVal dataTable As tblArtikel_Bratavan_ShopBest_ELS.Artikel_Bratavan_ShopBest_ELSDataTable) As Integer
            Return _adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            ' The single-line If covers both Dispose calls, so both run only when disposing is
            ' True.
            If disposing Then _adapter.Dispose() : _connection.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
