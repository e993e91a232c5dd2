' Tests the numeric helpers UtilDouble, UtilInt, UtilLong and UtilBool under German culture. They
' cover rounding to places, including negative places, reading numbers from text with defaults,
' and deciding numeric emptiness. They also cover taking the fractional part, dividing with a
' fallback, rounding by table level, bit positions counted from a base, and Boolean conversion.
Imports Quatero.Basis.Datentypen
Imports Xunit

Public Class UtilZahlenTests
    Inherits DeutscheKultur

    <Fact>
    Public Sub SetNachkomma_RundetHaelftenWegVonNull()
        ' Halves round away from zero for both signs.
        Assert.Equal(2.35, UtilDouble.SetNachkomma(2.345, 2))
        Assert.Equal(-2.35, UtilDouble.SetNachkomma(-2.345, 2))
        ' 1.005 ist binär 1.00499999...; die Rundung über den Text hebt den Rest auf.
        Assert.Equal(1.01, UtilDouble.SetNachkomma(1.005, 2))
        ' Large values also keep the right cents when rounded at the half.
        Assert.Equal(1234567.89, UtilDouble.SetNachkomma(1234567.885, 2))
    End Sub

    <Fact>
    Public Sub SetNachkomma_NullUndWenigerStellenRundenAufZehner()
        ' A place count of -1 rounds to tens, with halves again going away from zero; a count of 0
        ' rounds 2.5 up to 3, not to the even 2.
        Assert.Equal(1240.0, UtilDouble.SetNachkomma(1235, -1))
        Assert.Equal(-1240.0, UtilDouble.SetNachkomma(-1235, -1))
        Assert.Equal(3.0, UtilDouble.SetNachkomma(2.5, 0))
    End Sub

    <Fact>
    Public Sub NZ_LiestDeutscheZahlUndGibtSonstVorgabe()
        ' The comma is read as the decimal sign; text that is no number gives the default, and
        ' DBNull gives 0.
        Assert.Equal(1.5, UtilDouble.NZ("1,5"))
        Assert.Equal(7.0, UtilDouble.NZ("abc", 7))
        Assert.Equal(0.0, UtilDouble.NZ(DBNull.Value))
        ' CInt rundet Hälften auf gerade; außerhalb des Bereichs gilt die Vorgabe.
        Assert.Equal(2, UtilInt.NZ(2.5))
        Assert.Equal(-1, UtilInt.NZ("99999999999", -1))
        ' The same text fits a Long and is read as it stands.
        Assert.Equal(99999999999L, UtilLong.NZ("99999999999", -1))
    End Sub

    <Fact>
    Public Sub NumLeer_NurNullUndNichtZahlen()
        Assert.True(UtilDouble.NumLeer(DBNull.Value))
        Assert.True(UtilInt.NumLeer("abc"))
        ' sql_NullPruefenundBasteln_Num übergibt Double: 0,4 darf nicht als leer gelten.
        Assert.False(UtilInt.NumLeer(0.4))
        Dim feld = "", werte = ""
        ' Both lists get a leading comma: the field name goes into one, and the number, written
        ' with a point, into the other.
        UtilString.sql_NullPruefenundBasteln_Num(feld, werte, "Menge", "0,4", False)
        Assert.Equal(",Menge", feld)
        Assert.Equal(",0.4", werte)
    End Sub

    <Fact>
    Public Sub GetNachkomma_OhneGleitkommarest()
        ' The fraction comes back as exactly 0.3, without the floating remainder of 12.3 - 12; a
        ' negative value keeps its sign.
        Assert.Equal(0.3, UtilDouble.GetNachkomma(12.3))
        Assert.Equal(-0.25, UtilDouble.GetNachkomma("-1,25"))
        ' Cent-Anteil, wie die Lastschriften ihn aus dem Text schneiden.
        Assert.Equal("0,5", CStr(UtilDouble.GetNachkomma(12.5)))
    End Sub

    <Fact>
    Public Sub SaveDiv_NennerNullGibtVorgabe()
        ' A zero denominator returns the default instead of dividing.
        Assert.Equal(0.0, UtilDouble.SaveDiv(5, 0, 0, 0))
        Assert.Equal(2.5, UtilDouble.SaveDiv(5, 2, 0, 0))
    End Sub

    <Fact>
    Public Sub RundeLautTabelle_StufeWieRundungstabelle()
        ' Level 3 rounds 12.5 to the whole number 13, level 4 rounds 1234.5 to tens, and level 0
        ' leaves the value alone.
        Assert.Equal(13.0, UtilDouble.RundeLautTabelle(12.5, 3))
        Assert.Equal(1230.0, UtilDouble.RundeLautTabelle(1234.5, 4))
        Assert.Equal(12.345, UtilDouble.RundeLautTabelle(12.345, 0))
    End Sub

    <Fact>
    Public Sub Bits_PositionAbEins()
        ' Sets position 3, counted from base 1, in the value 1, so 1 or 4 gives 5.
        Dim flags As Integer = UtilInt.SetBit(3, True, 1, 1)
        Assert.Equal(5, flags)
        Assert.True(UtilInt.GetBit(3, flags, 1))
        Assert.False(UtilInt.GetBit(2, flags, 1))
        ' Clearing position 1 of 5 leaves 4.
        Assert.Equal(4, UtilInt.SetBit(1, False, flags, 1))
    End Sub

    <Fact>
    Public Sub Bool_NZ_TextUndLeer()
        Assert.True(UtilBool.NZ("True"))
        Assert.True(UtilBool.NZ(-1))
        ' Only recognised true values count, so other text such as ja gives False; DBNull takes
        ' the given default.
        Assert.False(UtilBool.NZ("ja"))
        Assert.True(UtilBool.NZ(DBNull.Value, True))
    End Sub
End Class
