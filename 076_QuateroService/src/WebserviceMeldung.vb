' Holds one row of System_WebserviceMeldungen, identified by the ID given to the constructor.
' Nachlesen copies that row's columns into the inherited properties, and SetGelesen marks the ID
' in System_WebserviceMeldungenGelesen.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank

Public Class WebserviceMeldung
    Inherits EvrovanWebserviceManager.WebserviceInformation

    Public Sub New(ID As Integer)
        Me.ID = ID
    End Sub

    Public Sub Nachlesen()

        ' A non-positive ID skips the query and leaves every property unchanged.
        If (ID <= 0) Then Return
        Dim tlb As System.Data.DataTable = DbConnect.SqlConnector.GetData("SELECT * FROM System_WebserviceMeldungen WHERE ID=" & ID)
        ' If no row matches, the properties keep their previous values, and only the first row is
        ' read.
        If Not tlb Is Nothing AndAlso tlb.Rows.Count > 0 Then
            AnlageDatum = UtilDate.NZ(tlb.Rows(0)("AnlageDatum"))
            MeldeNummer = UtilInt.NZ(tlb.Rows(0)("MeldeNummer"))
            Meldung = UtilString.NZ(tlb.Rows(0)("Meldung"))
            MeldungHtml = UtilString.NZ(tlb.Rows(0)("MeldungHtml"))
            ServerNrVon = UtilInt.NZ(tlb.Rows(0)("ServerNrVon"))
            ServerNrNach = UtilInt.NZ(tlb.Rows(0)("ServerNrNach"))
            ServerDienst = UtilString.NZ(tlb.Rows(0)("ServerDienst"))
            Aktiv = UtilBool.NZ(tlb.Rows(0)("Aktiv"))
        End If
    End Sub

    Public Sub SetGelesen()

        If ID <= 0 Then Return
        Try
            Dim cmd As System.Data.SqlClient.SqlCommand = DbConnect.SqlConnector.CreateSqlCommand()

            ' The existence check means a second call for the same ID inserts nothing.
            cmd.CommandText = "IF NOT EXISTS (SELECT * FROM System_WebserviceMeldungenGelesen WHERE ID=@ID) " +
                                "BEGIN " +
                                "  INSERT INTO System_WebserviceMeldungenGelesen (ID, Gelesen) VALUES(@ID, 1) " +
                                "END "
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Failures go to EvrovanErrorBox.Show instead of being rethrown, so callers get no
            ' exception.
            EvrovanErrorBox.Show("WebserviceMeldung", "SetGelesen", ex)
        End Try
    End Sub
End Class
