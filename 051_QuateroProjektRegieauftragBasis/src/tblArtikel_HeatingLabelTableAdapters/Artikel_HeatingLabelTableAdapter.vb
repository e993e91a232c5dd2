' Reads and writes Artikel_HeatingLabel through one SqlDataAdapter whose commands share a
' connection built from DBConnect. Reads by Nummer go through the adapter's select command, whose
' text Query sets on each call; the read by HKZ and order number uses a command of its own on the
' same connection. Update sends added, changed and deleted rows through insert, update and delete
' commands that find the stored row by its original Nummer.
Imports System.Data.SqlClient

Namespace tblArtikel_HeatingLabelTableAdapters

    ''' <summary>
    ''' Reads the heating-label data of an article (by article Nummer, or by HKZ and order number) and saves the rows of tblArtikel_HeatingLabel (by Nummer), on the connection of setting DBConnect.
    ''' </summary>
    Public Class Artikel_HeatingLabelTableAdapter
        Inherits System.ComponentModel.Component

        Private ReadOnly m_Adapter As New SqlDataAdapter

        Public Sub New()
            ' The connection string is taken once here, so DBConnect must be set before
            ' construction.
            Dim con As New SqlConnection(My.MySettings.Default.DBConnect)
            ' The text stays empty until Query sets it; only @Nummer is declared, so a WHERE
            ' passed to Query can use no other parameter.
            m_Adapter.SelectCommand = New SqlCommand("", con)
            m_Adapter.SelectCommand.Parameters.Add("@Nummer", SqlDbType.Int)
            m_Adapter.InsertCommand = New SqlCommand("INSERT INTO Artikel_HeatingLabel (Nummer, HKZ, BestellNr, LieferantID, ProduktNummer, ProdutkTyp) VALUES (@Nummer, @HKZ, @BestellNr, @LieferantID, @ProduktNummer, @ProdutkTyp)", con)
            m_Adapter.InsertCommand.Parameters.Add("@Nummer", SqlDbType.Int, 0, "Nummer")
            m_Adapter.InsertCommand.Parameters.Add("@HKZ", SqlDbType.NVarChar, 0, "HKZ")
            m_Adapter.InsertCommand.Parameters.Add("@BestellNr", SqlDbType.NVarChar, 0, "BestellNr")
            m_Adapter.InsertCommand.Parameters.Add("@LieferantID", SqlDbType.NVarChar, 0, "LieferantID")
            m_Adapter.InsertCommand.Parameters.Add("@ProduktNummer", SqlDbType.NVarChar, 0, "ProduktNummer")
            m_Adapter.InsertCommand.Parameters.Add("@ProdutkTyp", SqlDbType.TinyInt, 0, "ProdutkTyp")
            m_Adapter.UpdateCommand = New SqlCommand("UPDATE Artikel_HeatingLabel SET Nummer = @Nummer, HKZ = @HKZ, BestellNr = @BestellNr, LieferantID = @LieferantID, ProduktNummer = @ProduktNummer, ProdutkTyp = @ProdutkTyp WHERE Nummer = @Original_Nummer", con)
            m_Adapter.UpdateCommand.Parameters.Add("@Nummer", SqlDbType.Int, 0, "Nummer")
            m_Adapter.UpdateCommand.Parameters.Add("@HKZ", SqlDbType.NVarChar, 0, "HKZ")
            m_Adapter.UpdateCommand.Parameters.Add("@BestellNr", SqlDbType.NVarChar, 0, "BestellNr")
            m_Adapter.UpdateCommand.Parameters.Add("@LieferantID", SqlDbType.NVarChar, 0, "LieferantID")
            m_Adapter.UpdateCommand.Parameters.Add("@ProduktNummer", SqlDbType.NVarChar, 0, "ProduktNummer")
            m_Adapter.UpdateCommand.Parameters.Add("@ProdutkTyp", SqlDbType.TinyInt, 0, "ProdutkTyp")
            ' The key comes from the row's original version, so a row loaded with Nummer 7 and
            ' changed to 9 is written as SET Nummer = 9 WHERE Nummer = 7.
            m_Adapter.UpdateCommand.Parameters.Add("@Original_Nummer", SqlDbType.Int, 0, "Nummer").SourceVersion = DataRowVersion.Original
            m_Adapter.DeleteCommand = New SqlCommand("DELETE FROM Artikel_HeatingLabel WHERE Nummer = @Original_Nummer", con)
            ' Deleted rows keep only their original version, which is where this key parameter
            ' reads from.
            m_Adapter.DeleteCommand.Parameters.Add("@Original_Nummer", SqlDbType.Int, 0, "Nummer").SourceVersion = DataRowVersion.Original
        End Sub

        Private Function Query(ByVal where As String, ByVal Nummer As Object) As tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable
            ' where is appended as it stands, so it must begin with a space, as " WHERE Nummer =
            ' @Nummer" does.
            m_Adapter.SelectCommand.CommandText = "SELECT Nummer, HKZ, BestellNr, LieferantID, ProduktNummer, ProdutkTyp FROM Artikel_HeatingLabel" & where
            m_Adapter.SelectCommand.Parameters("@Nummer").Value = If(Nummer, DBNull.Value)
            Dim table As New tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable
            ' Fill opens the connection when it is closed and closes it again afterwards.
            m_Adapter.Fill(table)
            Return table
        End Function

        Public Function GetDataByNummer(ByVal Nummer As Integer) As tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable
            ' The Integer is boxed into Query's Object parameter and is never Nothing, so the
            ' DBNull branch there is not taken.
            Return Query(" WHERE Nummer = @Nummer", Nummer)
        End Function

        Public Function GetDataByHKZ_BestellNr(ByVal HKZ As String, ByVal BestellNr As String) As tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable
            Dim table As New tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable
            ' A separate command leaves the adapter's select text and parameters untouched; the
            ' Using disposes this command and the temporary adapter, not the shared connection.
            Using cmd As New SqlCommand("SELECT Nummer, HKZ, BestellNr, LieferantID, ProduktNummer, ProdutkTyp FROM Artikel_HeatingLabel WHERE HKZ = @HKZ AND BestellNr = @BestellNr", m_Adapter.SelectCommand.Connection), da As New SqlDataAdapter(cmd)
                ' Nothing becomes an empty string, so it matches rows holding an empty value;
                ' AddWithValue sends it as NVarChar.
                cmd.Parameters.AddWithValue("@HKZ", If(HKZ, ""))
                cmd.Parameters.AddWithValue("@BestellNr", If(BestellNr, ""))
                da.Fill(table)
            End Using
            Return table
        End Function

        Public Function Update(ByVal dataTable As tblArtikel_HeatingLabel.Artikel_HeatingLabelDataTable) As Integer
            Return m_Adapter.Update(dataTable)
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then m_Adapter.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
