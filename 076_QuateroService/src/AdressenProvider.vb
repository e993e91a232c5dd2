Imports Quatero.Adressen.Allgemein

''' <summary>
''' Looks up addresses of one group.
''' </summary>
Friend Class AdressenProvider
    Private ReadOnly Gruppe As AdrGruppe

    Public Sub New(Gruppe As AdrGruppe)
        Me.Gruppe = Gruppe
    End Sub

    ''' <summary>
    ''' The address whose Name1 is the given name, read in full; Nothing when none or more than one
    ''' address of the group bears it.
    ''' </summary>
    Public Function GetAdresseByName1Eindeutig(Name1 As String) As Adresse
        Dim cmd = DbConnect.SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT Nummer FROM Adressen WHERE Gruppe=@Gruppe AND Name1=@Name1"
        cmd.Parameters.AddWithValue("@Gruppe", CInt(Gruppe))
        cmd.Parameters.AddWithValue("@Name1", Name1)
        Dim tbl As New DataTable
        tbl.Load(cmd.ExecuteReader())
        If tbl.Rows.Count <> 1 Then Return Nothing
        Dim adr As New Adresse(CInt(tbl.Rows(0)("Nummer")), Gruppe)
        adr.Nachlesen()
        Return adr
    End Function
End Class
