' Checks clsEAN in four ways: validity of EAN-13 and ISBN-10 check digits, the correct digit
' returned for a wrong one, conversion between both forms, and the kind of number WhichKey
' reports.
Imports LiBraSBiblio
Imports Xunit

''' <summary>
''' The check digits the search rests on (clsEAN): EAN-13, ISBN-10 and the conversion between them.
''' </summary>
Public Class EanTests
    ''' <summary>
    ''' For 978316148410, weights alternating 1 and 3 give a sum of 100, so the check digit is 0. A
    ''' final 1 or an X fails, and 0 is handed back in s.
    ''' </summary>
    <Theory>
    <InlineData("978-3-16-148410-0", True, "")>
    <InlineData("9783161484101", False, "0")>
    <InlineData("978316148410X", False, "0")>
    <InlineData("97831614841", False, "")>
    Public Sub EanPruefziffer(nr As String, ok As Boolean, soll As String)
        Dim s As String = ""
        Assert.Equal(ok, New clsEAN().EAN_Ok(nr, s))
        ' s is checked only where an expected digit is given; the 11-digit input has none.
        If Not ok AndAlso soll <> "" Then Assert.Equal(soll, s)
    End Sub

    ''' <summary>
    ''' For 316148410, weights 10 down to 2 give 177, which leaves 1 after division by 11, so the
    ''' check digit is 11 minus 1, written X. An X elsewhere fails with s left empty, and a valid
    ''' EAN also passes.
    ''' </summary>
    <Theory>
    <InlineData("3-16-148410-X", True, "")>
    <InlineData("3161484100", False, "X")>
    <InlineData("3-16-14841X-X", False, "")>
    <InlineData("9783161484100", True, "")>
    Public Sub IsbnPruefziffer(nr As String, ok As Boolean, soll As String)
        Dim s As String = ""
        Assert.Equal(ok, New clsEAN().ISBN_Ok(nr, s))
        Assert.Equal(soll, s)
    End Sub

    <Fact>
    Public Sub IsbnUndEanWerdenIneinanderUmgerechnet()
        ' The EAN is 978 plus the first nine ISBN digits plus a new EAN check digit, and the
        ' reverse drops 978 and computes X again. An invalid ISBN converts to an empty string.
        Assert.Equal("9783161484100", New clsEAN("316148410X").GetEAN())
        Assert.Equal("316148410X", New clsEAN("9783161484100").GetISBN())
        Assert.Equal("", New clsEAN("3161484100").GetISBN())
    End Sub

    ''' <summary>
    ''' WhichKey gives 1 for an ISBN-10, 4 for an EAN starting with 978, 2 for any other valid EAN
    ''' and 0 when a check digit is wrong.
    ''' </summary>
    <Theory>
    <InlineData("3-16-148410-X", 1)>
    <InlineData("3161484100", 0)>
    <InlineData("9783161484100", 4)>
    <InlineData("4006381333931", 2)>
    <InlineData("4006381333932", 0)>
    Public Sub NummernartWirdErkannt(nr As String, art As Integer)
        Assert.Equal(art, New clsEAN().WhichKey(nr, False))
    End Sub
End Class
