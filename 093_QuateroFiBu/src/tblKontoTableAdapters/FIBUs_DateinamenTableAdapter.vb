' Keeps the list of FiBu configurations in FIBUs_Dateinamen: DeleteAll empties it and Insert adds
' one description and code. Both run on the connection from FiBuConnect.SqlConnector.GetSqlCon and
' do not open it themselves, so it must already be open.
Imports System.Data.SqlClient
Imports Quatero.FiBu

Namespace Global.Quatero.Basis.DataSets.tblKontoTableAdapters
    ''' <summary>
    ''' Writes the list of the FiBu configurations found (table FIBUs_Dateinamen: description and
    ''' code of each FIBUK*.CFG file).
    ''' </summary>
    Public Class FIBUs_DateinamenTableAdapter
        Inherits System.ComponentModel.Component

        Public Overridable Function DeleteAll() As Integer
            Using cmd As New SqlCommand("DELETE FROM FIBUs_Dateinamen", FiBuConnect.SqlConnector.GetSqlCon)
                ' Returns the number of rows removed, which is 0 for an empty table.
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overridable Function Insert(ByVal Beschreibung As String, ByVal FiBu As String) As Integer
            Using cmd As New SqlCommand("INSERT INTO FIBUs_Dateinamen (Beschreibung, FiBu) VALUES (@Beschreibung, @FiBu)", FiBuConnect.SqlConnector.GetSqlCon)
                cmd.Parameters.AddWithValue("@Beschreibung", Beschreibung)
                cmd.Parameters.AddWithValue("@FiBu", FiBu)
                ' Returns 1 for the one row inserted.
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class
End Namespace
