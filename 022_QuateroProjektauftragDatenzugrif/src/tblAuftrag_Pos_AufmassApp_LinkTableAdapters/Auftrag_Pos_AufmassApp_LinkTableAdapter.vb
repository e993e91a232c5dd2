' Reads and writes rows of the link table through one SqlConnection per adapter instance, built
' from the DBConnect setting. The select and the MAX query bind their filter values as parameters.
' Each Update call builds fresh insert, update and delete commands through Befehl and hands them
' to a short-lived SqlDataAdapter. That adapter picks a command for each row by the row's state.
Imports System.Data.SqlClient

Namespace tblAuftrag_Pos_AufmassApp_LinkTableAdapters

    ''' <summary>
    ''' Reads and writes the links between the measuring app's positions and the order positions
    ''' (table Auftrag_Pos_AufmassApp_Link, key SenderID, AuftragNr, AppLfdZaehler); values go as
    ''' parameters.
    ''' </summary>
    Public Class Auftrag_Pos_AufmassApp_LinkTableAdapter
        Inherits System.ComponentModel.Component

        Private Const cSpalten As String = "SenderID, AuftragNr, AppLfdZaehler, LfdZaehler"

        Public Property Connection As New SqlConnection(My.MySettings.Default.DBConnect)

        Public Function GetDataBySenderID_AuftragNr(ByVal SenderID As Integer, ByVal AuftragNr As String) As tblAuftrag_Pos_AufmassApp_Link.Auftrag_Pos_AufmassApp_LinkDataTable
            Dim dataTable As New tblAuftrag_Pos_AufmassApp_Link.Auftrag_Pos_AufmassApp_LinkDataTable
            Using da As New SqlDataAdapter("SELECT " & cSpalten & " FROM dbo.Auftrag_Pos_AufmassApp_Link WHERE SenderID = @SenderID AND AuftragNr = @AuftragNr", Connection)
                da.SelectCommand.Parameters.AddWithValue("@SenderID", SenderID)
                da.SelectCommand.Parameters.AddWithValue("@AuftragNr", AuftragNr)
                ' Fill opens the connection itself when it is closed and closes it again
                ' afterwards; a connection that is already open stays open.
                da.Fill(dataTable)
            End Using
            Return dataTable
        End Function

        ''' <summary>The highest app counter stored for the order, DBNull when there is none.</summary>
        Public Function GetMaxAppLfdZaehler(ByVal AuftragNr As String) As Object
            Using cmd As New SqlCommand("SELECT MAX(AppLfdZaehler) FROM dbo.Auftrag_Pos_AufmassApp_Link WHERE AuftragNr = @AuftragNr", Connection)
                cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
                ' The connection is opened only if it was closed and is closed again only in that
                ' case, so a caller that holds it open keeps it open.
                Dim blnOffen As Boolean = Connection.State = ConnectionState.Open
                If Not blnOffen Then Connection.Open()
                Try
                    ' MAX over no matching rows yields SQL NULL, which ExecuteScalar returns as
                    ' DBNull.Value, so callers must check for it before converting.
                    Return cmd.ExecuteScalar()
                Finally
                    If Not blnOffen Then Connection.Close()
                End Try
            End Using
        End Function

        ''' <summary>Writes the added, changed and deleted links of the table.</summary>
        Public Function Update(ByVal dataTable As tblAuftrag_Pos_AufmassApp_Link.Auftrag_Pos_AufmassApp_LinkDataTable) As Integer
            Const cSchluessel As String = "SenderID = @SenderID AND AuftragNr = @AuftragNr AND AppLfdZaehler = @AppLfdZaehler"
            Using da As New SqlDataAdapter()
                da.InsertCommand = Befehl("INSERT INTO dbo.Auftrag_Pos_AufmassApp_Link (" & cSpalten & ") VALUES (@SenderID, @AuftragNr, @AppLfdZaehler, @LfdZaehler)", DataRowVersion.Current)
                ' Only LfdZaehler is written. The WHERE uses the original key values, so a row
                ' whose key columns were edited still finds its stored row, but the edited key
                ' itself is not saved.
                da.UpdateCommand = Befehl("UPDATE dbo.Auftrag_Pos_AufmassApp_Link SET LfdZaehler = @LfdZaehler WHERE " & cSchluessel, DataRowVersion.Original)
                da.DeleteCommand = Befehl("DELETE FROM dbo.Auftrag_Pos_AufmassApp_Link WHERE " & cSchluessel, DataRowVersion.Original)
                ' Returns the number of rows affected. An update or delete that matches no row
                ' makes the data adapter throw a concurrency exception.
                Return da.Update(dataTable)
            End Using
        End Function

        ''' <summary>A command with the four columns as parameters; the key columns are read in SchluesselVersion.</summary>
        Private Function Befehl(ByVal Text As String, ByVal SchluesselVersion As DataRowVersion) As SqlCommand
            Dim cmd As New SqlCommand(Text, Connection)
            cmd.Parameters.Add("@SenderID", SqlDbType.Int, 0, "SenderID").SourceVersion = SchluesselVersion
            cmd.Parameters.Add("@AuftragNr", SqlDbType.NVarChar, 10, "AuftragNr").SourceVersion = SchluesselVersion
            cmd.Parameters.Add("@AppLfdZaehler", SqlDbType.Int, 0, "AppLfdZaehler").SourceVersion = SchluesselVersion
            cmd.Parameters.Add("@LfdZaehler", SqlDbType.Int, 0, "LfdZaehler")
            Return cmd
        End Function
    End Class
End Namespace
