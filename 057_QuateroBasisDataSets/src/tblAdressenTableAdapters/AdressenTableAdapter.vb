' Loads the address rows of one group, using a new SqlDataAdapter on every call. Each public
' method hands Query an extra WHERE fragment and at most one named parameter, and Query adds the
' @Gruppe filter, fills a new typed table and returns it.
Imports System.Data.SqlClient

Namespace tblAdressenTableAdapters

    ''' <summary>
    ''' Reads the addresses (table Adressen) of one group, on the connection of setting DBConnect.
    ''' </summary>
    Public Class AdressenTableAdapter
        Inherits System.ComponentModel.Component

        Private Function Query(ByVal where As String, ByVal Gruppe As Byte, ByVal name As String, ByVal value As Object) As tblAdressen.AdressenDataTable
            Dim table As New tblAdressen.AdressenDataTable
            ' The fragment is appended after the group filter, so a non-empty fragment must begin
            ' with AND. Fill opens and closes the connection itself.
            Using adapter As New SqlDataAdapter("SELECT * FROM Adressen WHERE Gruppe = @Gruppe" & where, My.MySettings.Default.DBConnect)
                adapter.SelectCommand.Parameters.Add("@Gruppe", SqlDbType.TinyInt).Value = Gruppe
                ' A Nothing name skips the second parameter, as GetDataByGruppe does. AddWithValue
                ' takes the SQL type from the value, so GetDataByGruppe_Nummer(2, 15) sends
                ' @Gruppe = 2 as TinyInt and @Nummer = 15 as Int.
                If name IsNot Nothing Then adapter.SelectCommand.Parameters.AddWithValue(name, value)
                adapter.Fill(table)
            End Using
            Return table
        End Function

        Public Function GetDataByGruppe(ByVal Gruppe As Byte) As tblAdressen.AdressenDataTable
            Return Query("", Gruppe, Nothing, Nothing)
        End Function

        Public Function GetDataByGruppe_Nummer(ByVal Gruppe As Byte, ByVal Nummer As Integer) As tblAdressen.AdressenDataTable
            Return Query(" AND Nummer = @Nummer", Gruppe, "@Nummer", Nummer)
        End Function

        ''' <summary>Suchname is a LIKE pattern, e.g. "Mey%".</summary>
        Public Function GetDataByGruppe_LikeSuchname(ByVal Gruppe As Byte, ByVal Suchname As String) As tblAdressen.AdressenDataTable
            Return Query(" AND SuchName LIKE @SuchName", Gruppe, "@SuchName", Suchname)
        End Function

    End Class

End Namespace
