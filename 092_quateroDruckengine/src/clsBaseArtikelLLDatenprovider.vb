Option Compare Text

''' <summary>
''' Supplies the master data fields of one article (table Artikel) under the prefix "Artikel".
''' SetArtikel must be called before the fields are read, because the query is keyed only by the
''' stored manufacturer code and order number.
''' </summary>
Public Class clsBaseArtikelLLDatenprovider : Inherits clsBaseDatenLLDatenprovider

    Private strHKZ As String = ""
    Private strBestellNr As String = ""

    Public Sub New()
        MyBase.New("Artikel")
    End Sub

    Public Sub SetArtikel(ByVal HKZ As String, ByVal BestellNr As String)
        strHKZ = HKZ
        strBestellNr = BestellNr
    End Sub

    Friend Overrides Function GetDataset() As System.Data.DataSet
        Dim Cmd As New SqlClient.SqlCommand("SELECT " & GetFelderSELECT() & " FROM Artikel WHERE HKZ=@HKZ AND BestellNr=@BestellNr", Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu)
        Cmd.Parameters.AddWithValue("@HKZ", strHKZ)
        Cmd.Parameters.AddWithValue("@BestellNr", strBestellNr)
        Dim ds As New DataSet
        Using da As New SqlClient.SqlDataAdapter(Cmd)
            da.Fill(ds)
        End Using
        Return ds
    End Function

    Friend Overrides Sub DefineSelectFelder()
        MyBase.DefineSelectFelder()
        objPosFelder.DataFelder.Add("HKZ", "HKZ", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("BestellNr", "123456", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("ArtikelNummer", "123456", "''", combit.ListLabel25.LlFieldType.Text)
        For intC As Integer = 1 To 3
            objPosFelder.DataFelder.Add("Text" & intC, "Artikeltext " & intC, "''", combit.ListLabel25.LlFieldType.Text)
        Next
        objPosFelder.DataFelder.Add("MengenEinheit", "Stk", "''", combit.ListLabel25.LlFieldType.Text)
        objPosFelder.DataFelder.Add("MatchCode", "Matchcode", "''", combit.ListLabel25.LlFieldType.Text)
    End Sub

End Class
