' Drives two admin forms against the shared test database: the stored-query screen and the
' database-location screen. AbfrageAusfuehren inserts a query row and opens the query form. It
' then selects that query's tree node, which loads the SQL into the text box, and clicks run. The
' tests read the result grid, the messages box and the active output tab. Feld searches the whole
' control tree by name and fails unless exactly one control matches.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Data
Imports Xunit

''' <summary>
''' The admin screens the main program opens from its menu: "SQL-Abfrage" runs a stored query and
''' shows its rows, "Datenbankstandort" shows the connection the program works on.
''' </summary>
<Collection("Datenbank")>
Public Class DataTests

    Private Shared Function Feld(Of C As Control)(f As Form, name As String) As C
        Return DirectCast(f.Controls.Find(name, True).Single(), C)
    End Function

    ''' <summary>Stores a query, opens the screen as the main program does, selects it and runs it.</summary>
    Private Shared Function AbfrageAusfuehren(bezeichnung As String, sql As String) As SQLQueryAusführen
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO System_SQLQuerys (Bezeichnung, SQLText, Ersteller, Erstelldatum) VALUES (@Bez, @Sql, @Ersteller, GETDATE())"
        cmd.Parameters.AddWithValue("@Bez", bezeichnung)
        cmd.Parameters.AddWithValue("@Sql", sql)
        cmd.Parameters.AddWithValue("@Ersteller", "Test")
        cmd.ExecuteNonQuery()

        Dim form As New SQLQueryAusführen
        form.Show()
        Dim baum = Feld(Of TreeView)(form, "trvQuerys")
        ' Selecting the node is what fills txtSQL, so the next assertion checks the loading before
        ' anything runs.
        baum.SelectedNode = baum.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = bezeichnung)
        Assert.Equal(sql, Feld(Of TextBox)(form, "txtSQL").Text)
        Feld(Of Button)(form, "btnAusführen").PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub SqlAbfrage_ZeigtDieZeilenDerGespeichertenAbfrage()
        VorgabeStr.SaveVorgabewert("SqlAbfrageTest_A", "eins")
        VorgabeStr.SaveVorgabewert("SqlAbfrageTest_B", "zwei")
        ' The LIKE on the prefix and the ORDER BY keep only the two values saved above, in a fixed
        ' order.
        Dim form = AbfrageAusfuehren("Testvorgaben", "SELECT Feldname, Wert FROM Vorgaben WHERE Feldname LIKE 'SqlAbfrageTest%' ORDER BY Feldname")

        Dim grid = Feld(Of DataGridView)(form, "grdErgebnis")
        Assert.Equal({"SqlAbfrageTest_A", "SqlAbfrageTest_B"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Feldname").Value)))
        Assert.Equal("zwei", CStr(grid.Rows(1).Cells("Wert").Value))
        ' A successful run switches the output to the result tab.
        Assert.Equal("TabErgebnis", Feld(Of TabControl)(form, "TabCtlAusgabe").SelectedTab.Name)
        form.Close()
    End Sub

    <Fact>
    Public Sub SqlAbfrage_FehlerStehtUnterMeldungen_KeineZeilen()
        ' The query on a missing table fails at the server. The form is expected to put the
        ' server's message, which names the table, in the messages box, switch to that tab and
        ' leave the grid empty.
        Dim form = AbfrageAusfuehren("Fehlerhaft", "SELECT * FROM TabelleGibtEsNicht")

        Assert.Equal(0, Feld(Of DataGridView)(form, "grdErgebnis").Rows.Count)
        Assert.Contains("TabelleGibtEsNicht", Feld(Of TextBox)(form, "txtMeldungen").Text)
        Assert.Equal("TabMeldungen", Feld(Of TabControl)(form, "TabCtlAusgabe").SelectedTab.Name)
        form.Close()
    End Sub

    <Fact>
    Public Sub Datenbankstandort_ZeigtDieVerbindungDieDasProgrammLiest()
        Dim form As New DatenbankStandort
        form.Show()
        Dim verbindung = Feld(Of TextBox)(form, "txtDatenbankVerbindung").Text
        ' The first box must equal the registry value stored under the ODBC key in section Pfade.
        ' The second must equal the string of the connection SqlConnect actually opens.
        Assert.StartsWith("Server=127.0.0.1,", verbindung)
        Assert.Equal(RegistryStr.GetSetting(RegistrySection.Pfade, SqlConnect.ODBC_CONNECT_KEY), verbindung)
        Assert.Equal(SqlConnect.GetSqlCon().ConnectionString, Feld(Of TextBox)(form, "txtADODatenbankVerbindung").Text)
        form.Close()
    End Sub

End Class

''' <summary>One SQL Server stand-in for all test classes: SqlConnect keeps one open connection per thread.</summary>
<CollectionDefinition("Datenbank")>
Public Class DatenbankCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class
