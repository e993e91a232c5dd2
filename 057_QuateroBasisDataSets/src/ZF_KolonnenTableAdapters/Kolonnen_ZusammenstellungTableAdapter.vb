' Loads the members of one crew into a typed table with a single parameterized query. The
' connection string comes from setting DBConnect and is read anew at every call.
Namespace ZF_KolonnenTableAdapters

    ''' <summary>
    ''' Reads the members of a crew (Kolonnen_Zusammenstellung) into the typed table.
    ''' </summary>
    Public Class Kolonnen_ZusammenstellungTableAdapter
        Inherits Global.System.ComponentModel.Component

        Public Function GetDataByKolonneID(ByVal KolonneID As Integer) As ZF_Kolonnen.Kolonnen_ZusammenstellungDataTable
            Dim dataTable As New ZF_Kolonnen.Kolonnen_ZusammenstellungDataTable()
            ' DBConnect must already be set through clsDBConnect.SetDBConnectString before the
            ' first call, because it is read here.
            Using connection As New Global.System.Data.SqlClient.SqlConnection(Global.Quatero.Basis.DataSets.My.MySettings.Default.DBConnect)
                Dim command As New Global.System.Data.SqlClient.SqlCommand("SELECT ID, FID_AdressNr, FID_AdressGrp, FID_KolonneID FROM Kolonnen_Zusammenstellung WHERE FID_KolonneID = @KolonneID", connection)
                command.Parameters.AddWithValue("@KolonneID", KolonneID)
                ' Fill opens the closed connection itself and closes it again; a KolonneID with no
                ' members gives an empty table, not Nothing.
                Call New Global.System.Data.SqlClient.SqlDataAdapter(command).Fill(dataTable)
            End Using
            Return dataTable
        End Function
    End Class

End Namespace
