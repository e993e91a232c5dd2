' Tests SqlConnect's shared helpers and a SqlConnector instance against the ServerFixture
' database. The tests cover writing, reading, changing and deleting rows, reading a new identity,
' a rolled-back transaction, a stored procedure's output parameter, a scalar function, and the
' server's error for a wrong statement. Commands come from SqlConnect.CreateSqlCommand or use the
' connection from GetSqlCon. The row counts on Adressen rely on
' RowsAreWrittenReadChangedAndDeleted being this class's only writer to that table.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>The database jobs of SqlConnect / SqlConnector against the SQL Server stand-in.</summary>
Public Class SqlConnectTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' Empty: taking the fixture creates and connects the database first.
    ''' </summary>
    Public Sub New(server As ServerFixture)
    End Sub

    Private Shared Function NeueAdresse(name As String, ort As String) As Integer
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO Adressen (Gruppe, Nummer, SuchName, Ort, Anlagedatum) VALUES (1, @Nr, @Name, @Ort, @Datum); SELECT @Nr"
        cmd.Parameters.AddWithValue("@Nr", CInt(SqlConnect.GetOneValue("SELECT ISNULL(MAX(Nummer), 0) + 1 FROM Adressen")))
        cmd.Parameters.AddWithValue("@Name", name)
        cmd.Parameters.AddWithValue("@Ort", ort)
        cmd.Parameters.AddWithValue("@Datum", #3/1/2024 10:30:00 AM#)
        Return CInt(SqlConnect.GetOneValue(cmd))
    End Function

    <Fact>
    Public Sub RowsAreWrittenReadChangedAndDeleted()
        ' The two addresses get consecutive numbers nr and nr + 1; the sums below rest on that.
        Dim nr = NeueAdresse("Müller", "Berlin")
        NeueAdresse("Meier", "Berlin")

        Dim t = SqlConnect.GetData("SELECT Nummer, SuchName, Anlagedatum FROM dbo.Adressen WHERE Ort = 'Berlin' ORDER BY Nummer")
        Assert.Equal(2, t.Rows.Count)
        Assert.Equal("Müller", t.Rows(0)("SuchName"))
        ' The date goes in and comes back unchanged.
        Assert.Equal(#3/1/2024 10:30:00 AM#, t.Rows(0)("Anlagedatum"))
        Assert.Equal("Meier", SqlConnect.DLookUp("SuchName", "Adressen", "Nummer = " & nr + 1))
        ' DMin returns its result as text, hence CStr.
        Assert.Equal(CStr(nr), SqlConnect.DMin("Nummer", "Adressen", "Ort = 'Berlin'"))
        Assert.Equal(2, SqlConnect.DCount("Nummer", "Adressen", "Ort = 'Berlin'"))
        ' nr + (nr + 1): with nr = 5 the sum is 11; a SqlConnector instance must give the same.
        Assert.Equal(2 * nr + 1, SqlConnect.DSum("Nummer", "Adressen", "Ort = 'Berlin'"))
        Assert.Equal(2 * nr + 1, New SqlConnector().DSum("Nummer", "Adressen", "Ort = 'Berlin'"))

        Dim upd = SqlConnect.CreateSqlCommand()
        upd.CommandText = "UPDATE Adressen SET Ort = @Ort WHERE Nummer = @Nr"
        upd.Parameters.AddWithValue("@Ort", "Potsdam")
        upd.Parameters.AddWithValue("@Nr", nr)
        ' ExecuteNonQuery gives the count of changed rows, here the one address.
        Assert.Equal(1, upd.ExecuteNonQuery())
        Assert.True(SqlConnect.RunSql("DELETE FROM Adressen WHERE Nummer = " & nr + 1))
        Assert.Equal("Potsdam", New SqlConnector().GetOneValue("SELECT Ort FROM Adressen WHERE Nummer = " & nr))
        ' DCount without a condition counts the whole table; one address remains after the delete.
        Assert.Equal(1, New SqlConnector().DCount("Nummer", "Adressen"))
    End Sub

    <Fact>
    Public Sub IdentityOfTheNewRowIsRead()
        Dim cmd = SqlConnect.CreateSqlCommand()
        ' SCOPE_IDENTITY returns the identity this insert created as a decimal, hence CInt.
        cmd.CommandText = "INSERT INTO Artikel (ArtikelNummer, Text1, EK) VALUES (@Nr, @Text, @EK); SELECT SCOPE_IDENTITY()"
        cmd.Parameters.AddWithValue("@Nr", "A-1")
        cmd.Parameters.AddWithValue("@Text", "Schraube")
        cmd.Parameters.AddWithValue("@EK", 0.25)
        Dim id = CInt(cmd.ExecuteScalar())
        Assert.Equal("Schraube", SqlConnect.DLookUp("Text1", "Artikel", "Nummer = " & id))
        ' DLookUpResultObject returns the stored value itself, which CDbl turns into 0.25.
        Assert.Equal(0.25, CDbl(SqlConnect.DLookUpResultObject("EK", "Artikel", "Nummer = " & id)))
    End Sub

    <Fact>
    Public Sub RolledBackTransactionLeavesNoRow()
        Dim con = SqlConnect.GetSqlCon()
        Using tr = con.BeginTransaction()
            ' A command on a connection with an open transaction must be given that transaction.
            Dim cmd As New SqlCommand("INSERT INTO Vorgaben (Feldname, Wert) VALUES (@F, @W)", con, tr)
            cmd.Parameters.AddWithValue("@F", "TestWert")
            cmd.Parameters.AddWithValue("@W", "1")
            Assert.Equal(1, cmd.ExecuteNonQuery())
            ' Rolled back inside the Using, so the count below finds no row.
            tr.Rollback()
        End Using
        Assert.Equal(0, SqlConnect.DCount("Feldname", "Vorgaben", "Feldname = 'TestWert'"))
        ' the rows of a fresh installation
        Assert.Equal("2021,015", SqlConnect.DLookUp("Wert", "Vorgaben", "Feldname = 'Version'"))
        Assert.Equal(200, SqlConnect.DCount("RechtID", "ZugriffsRechte", "Nummer = 1 AND Berechtigt = 1"))
    End Sub

    <Fact>
    Public Sub ProcedureGivesItsOutputParameter()
        ' Two calls with the same Art and ProjektNr: the procedure gives 1, then 2.
        For expected = 1 To 2
            Dim cmd = SqlConnect.CreateSqlCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "KÜ_AddSatz"
            cmd.Parameters.Add("@Art", SqlDbType.VarChar, 1).Value = "P"
            cmd.Parameters.Add("@ProjektNr", SqlDbType.VarChar, 10).Value = "4711"
            ' An output parameter; its value is read after the call.
            cmd.Parameters.Add("@LfdNr", SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Assert.Equal(expected, cmd.Parameters("@LfdNr").Value)
        Next
    End Sub

    <Fact>
    Public Sub UserFunctionGivesTheStatusName()
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "SELECT dbo.AB_GetStringFromStatus(@Art)"
        cmd.Parameters.AddWithValue("@Art", 40)
        Assert.Equal("Auftrag", SqlConnect.GetOneValue(cmd))
        ' NULL yields the function's text for values outside its range.
        Assert.Equal("Ausserhalb des Bereichs", SqlConnect.GetOneValue("SELECT dbo.AB_GetStringFromStatus(NULL)"))
    End Sub

    <Fact>
    Public Sub WrongStatementGivesTheServersMessage()
        ' The table name is misspelt on purpose. The exception carries the server's message, and
        ' 208 is SQL Server's number for an invalid object name.
        Dim ex = Assert.Throws(Of SqlException)(Sub() SqlConnect.GetData(New SqlCommand("SELECT Nummer FROM Adresen", SqlConnect.GetSqlCon()), False))
        Assert.Equal("Invalid object name 'Adresen'.", ex.Errors(0).Message)
        Assert.Equal(208, ex.Number)
    End Sub
End Class
