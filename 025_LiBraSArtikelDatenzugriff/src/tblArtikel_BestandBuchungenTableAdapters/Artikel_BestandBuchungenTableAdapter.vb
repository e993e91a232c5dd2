' Reads and saves stock bookings with one SqlDataAdapter whose commands all share a single
' connection, built in the constructor from LiBraSVVAConnectionString. The column list Spalten is
' used in the SELECT and INSERT text and, split and trimmed, for the names and source columns of
' the write parameters, with Typen giving each parameter's SqlDbType by position. Both queries go
' through Lesen, which rewrites the one SelectCommand each time, and Update sends the changed rows
' back through the insert, update and delete commands.
Namespace tblArtikel_BestandBuchungenTableAdapters

    ''' <summary>
    ''' Reads and saves the stock bookings of articles (table Artikel_BestandBuchungen), with the
    ''' queries its callers use: by article and by remark.
    ''' </summary>
    Public Class Artikel_BestandBuchungenTableAdapter
        Inherits Global.System.ComponentModel.Component

        ''' <summary>
        ''' Typen must keep the same order and count as these seven names, because Typen(i) is the
        ''' type of the i-th name.
        ''' </summary>
        Private Const Spalten As String = "ArtikelIdent, ID, Datum, Menge, BestandAlt, BestandNeu, Bemerkung"
        Private Shared ReadOnly Typen As SqlDbType() = {SqlDbType.Int, SqlDbType.Int, SqlDbType.DateTime, SqlDbType.Float, SqlDbType.Float, SqlDbType.Float, SqlDbType.NVarChar}
        Private ReadOnly _adapter As New SqlClient.SqlDataAdapter

        Public Sub New()
            Dim con As New SqlClient.SqlConnection(My.MySettings.Default.LiBraSVVAConnectionString)
            _adapter.InsertCommand = New SqlClient.SqlCommand("INSERT INTO [Artikel_BestandBuchungen] (" & Spalten & ") VALUES (@ArtikelIdent, @ID, @Datum, @Menge, @BestandAlt, @BestandNeu, @Bemerkung)", con)
            _adapter.UpdateCommand = New SqlClient.SqlCommand("UPDATE [Artikel_BestandBuchungen] SET Datum = @Datum, Menge = @Menge, BestandAlt = @BestandAlt, BestandNeu = @BestandNeu, Bemerkung = @Bemerkung WHERE ArtikelIdent = @ArtikelIdent AND ID = @ID", con)
            _adapter.DeleteCommand = New SqlClient.SqlCommand("DELETE FROM [Artikel_BestandBuchungen] WHERE ArtikelIdent = @ArtikelIdent AND ID = @ID", con)
            For Each cmd In {_adapter.InsertCommand, _adapter.UpdateCommand, _adapter.DeleteCommand}
                Dim Namen = Spalten.Split(","c)
                For i = 0 To Namen.Length - 1
                    ' Example: for i = 1 the name ' ID' is trimmed to 'ID', which gives parameter
                    ' @ID of type Int mapped to column ID. Each of the three commands gets all
                    ' seven parameters.
                    cmd.Parameters.Add("@" & Namen(i).Trim, Typen(i), 0, Namen(i).Trim)
                Next
            Next
            ' Empty placeholder; Lesen sets its text and parameter before each Fill.
            _adapter.SelectCommand = New SqlClient.SqlCommand("", con)
        End Sub

        Private Function Lesen(ByVal Bedingung As String, ByVal Name As String, ByVal Wert As Object) As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable
            Dim dt As New tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable
            ' Bedingung is pasted into the SQL, and only the value goes as a parameter; both
            ' callers pass fixed text. Rows come sorted by ArtikelIdent, then ID.
            _adapter.SelectCommand.CommandText = "SELECT " & Spalten & " FROM [Artikel_BestandBuchungen] WHERE " & Bedingung & " ORDER BY ArtikelIdent, ID"
            ' Clearing first removes the previous query's parameter, which may have had another
            ' name.
            _adapter.SelectCommand.Parameters.Clear()
            _adapter.SelectCommand.Parameters.AddWithValue(Name, Wert)
            _adapter.Fill(dt)
            Return dt
        End Function

        Public Function GetDataByArtikelident(ByVal Artikelident As Integer) As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable
            Return Lesen("ArtikelIdent = @Artikelident", "@Artikelident", Artikelident)
        End Function

        Public Function GetDataByBemerkung(ByVal Bemerkung As String) As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable
            Return Lesen("Bemerkung = @Bemerkung", "@Bemerkung", Bemerkung)
        End Function

        Public Function Update(ByVal dataTable As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable) As Integer
            ' Returns the number of rows the insert, update and delete commands affected.
            Return _adapter.Update(dataTable)
        End Function
    End Class
End Namespace
