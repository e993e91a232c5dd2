' Checks the WHERE text that evrovanBaseSQLFieldSearch builds for a single field. It also checks
' the text evrovanBaseSQLSearch builds for several fields joined with AND, including an OR
' combination that adds a nested group. Feld fixes both the field index and the search mask to 1,
' so every field it builds takes part.
Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>The WHERE clauses that the search classes build from a search term.</summary>
Public Class SqlSearchTests

    Private Shared Function Feld(Name As String, Typ As SqlDbType, Vergleich As evrovanSearchFeldVergleich, Begriff As String) As evrovanBaseSQLFieldSearch
        Return New evrovanBaseSQLFieldSearch("Nummer", 1, Name, Typ, Vergleich, 1, Begriff, "")
    End Function

    <Fact>
    Public Sub FieldComparisonsPerType()
        ' The quote in the term is doubled, and ISNULL turns a null column into empty text so that
        ' LIKE can still test it.
        Assert.Equal("ISNULL(Name1,'') LIKE '%O''Brien%'", Feld("Name1", SqlDbType.NVarChar, evrovanSearchFeldVergleich.Enthält, "O'Brien").SQLString_WhereClause())
        Assert.Equal("ISNULL(Ort,'') LIKE 'Ber%'", Feld("Ort", SqlDbType.VarChar, evrovanSearchFeldVergleich.FängtAnMit, "Ber").SQLString_WhereClause())
        ' A number field compares against 0 for null and puts the parsed number in without quotes.
        Assert.Equal("ISNULL(ID,0)=7", Feld("ID", SqlDbType.Int, evrovanSearchFeldVergleich.Entspricht, "7").SQLString_WhereClause())
        ' A number field ignores a term that is no number.
        Assert.Equal("", Feld("ID", SqlDbType.Int, evrovanSearchFeldVergleich.Entspricht, "abc").SQLString_WhereClause())
        ' A field whose index is not in the search mask adds nothing.
        Dim f As New evrovanBaseSQLFieldSearch("Nummer", 2, "Name1", SqlDbType.NVarChar, evrovanSearchFeldVergleich.Enthält, 1, "x", "")
        Assert.Equal("", f.SQLString_WhereClause())
    End Sub

    <Fact>
    Public Sub SearchJoinsFieldsAndCombinations()
        Dim s As New evrovanBaseSQLSearch
        s.AddSearchField(Feld("Name1", SqlDbType.NVarChar, evrovanSearchFeldVergleich.Enthält, "Bau"))
        Dim k As New evrovanBaseSQLSearchKombiOR
        k.AddSearchField(Feld("PLZ", SqlDbType.VarChar, evrovanSearchFeldVergleich.FängtAnMit, "8"))
        k.AddSearchField(Feld("Ort", SqlDbType.VarChar, evrovanSearchFeldVergleich.Entspricht, "Wien"))
        s.AddSearchKombi(k)
        ' Each field is wrapped in brackets. The top-level fields join with AND, and the
        ' combination's fields join with OR inside their own group. An exact text comparison has
        ' spaces around the equals sign, unlike the number comparison.
        Assert.Equal("WHERE ((ISNULL(Name1,'') LIKE '%Bau%') AND (((ISNULL(PLZ,'') LIKE '8%') OR (ISNULL(Ort,'') = 'Wien'))) ) ",
                     s.SQLString_WhereClause())
        ' A search without fields returns empty text, not a bare WHERE.
        Assert.Equal("", New evrovanBaseSQLSearch().SQLString_WhereClause())
    End Sub

End Class
