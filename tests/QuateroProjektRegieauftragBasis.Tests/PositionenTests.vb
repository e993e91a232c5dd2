' Tests the rules of position numbering (clsOZErzeugung) and of calculation totals
' (clsKalkulationDetails). The Nummerierung helper gives each numbering test a fresh, started
' generator, so both tests number from the first Los. The calculation tests trace cent rounding
' with small figures and run without a database.
Imports Quatero.Basis
Imports Quatero.ProjektRegieauftrag.Basis
Imports Xunit
Imports Arten = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten

''' <summary>The rules orders rest on: position numbers (OZ), totals and their rounding.</summary>
Public Class PositionenTests

    Private Shared Function Nummerierung() As clsOZErzeugung
        ' Mask AABBBCC: Los (2 digits), Titel (3), Position (2).
        Dim oz As New clsOZErzeugung("AABBBCC")
        ' A generator started here per test keeps numbering from carrying over between tests.
        oz.StartOZErzeugung()
        Return oz
    End Function

    <Fact>
    Public Sub Positionen_werden_unter_ihrem_Titel_fortlaufend_nummeriert()
        Dim oz = Nummerierung()
        Assert.Equal("01", oz.AddPosition(Arten.Z_Los, 0, 0, 0))
        Assert.Equal("01001", oz.AddPosition(Arten.Z_Titel, 0, 0, 0))
        Assert.Equal("0100101", oz.AddPosition(Arten.Z_Pos, 0, 10, 1))
        Assert.Equal("0100102", oz.AddPosition(Arten.Z_Pos, 0, 10, 1))
        ' A new Titel restarts the position count, so its first position is 01 again.
        Assert.Equal("01002", oz.AddPosition(Arten.Z_Titel, 0, 0, 0))
        Assert.Equal("0100201", oz.AddPosition(Arten.Z_Pos, 0, 10, 1))
    End Sub

    <Fact>
    Public Sub Leere_Folge_und_Alternativpositionen_verbrauchen_keine_Nummer()
        Dim oz = Nummerierung()
        oz.AlternativAuchNummerieren = False
        oz.AddPosition(Arten.Z_Los, 0, 0, 0)
        oz.AddPosition(Arten.Z_Titel, 0, 0, 0)
        Assert.Equal(" ", oz.AddPosition(Arten.Z_Pos, 0, 0, 0))
        Assert.Equal(" ", oz.AddPosition(Arten.Folgepos, 0, 10, 1))
        Assert.Equal(" ", oz.AddPosition(Arten.Z_Pos, evrovanProjektauftrag.TypEvrovanPositionKennung.Alternativ, 10, 1))
        ' None of the three lines above took a number, so this position is still the first, 01.
        Assert.Equal("0100101", oz.AddPosition(Arten.Z_Pos, 0, 10, 1))
    End Sub

    <Fact>
    Public Sub Summe_rundet_jeden_Anteil_auf_Cent()
        Dim k As New clsKalkulationDetails With {.Material = 10.004, .Lohn = 20.006, .Fremd = 0.001, .Leiharbeiter = 1}
        ' Each part is rounded before adding: 10.00 + 20.01 + 0.00 + 1 = 31.01.
        Assert.Equal(31.01, k.Summe, 6)
        Assert.Equal(31.01, k.VKNetto, 6)
        ' A gross invoice gives the net back from the gross sum, rounded to cents.
        k.MWSTSatz = 0.19
        k.RechnungInclMehrwertsteuer = True
        ' 31.01 / 1.19 ≈ 26.0588, which rounds to 26.06.
        Assert.Equal(26.06, k.VKNetto, 6)
    End Sub

    <Fact>
    Public Sub Mengenfaktor_rundet_Material_Lohn_Fremd_auf_Cent()
        Dim k As New clsKalkulationDetails With {.Material = 10, .Lohn = 3.33, .Fremd = 1.11, .MaterialEK = 7}
        ' Each value is divided by 3 and rounded to cents: 10 becomes 3.33, 3.33 becomes 1.11,
        ' 1.11 becomes 0.37.
        clsKalkulationDetails.WerteMultiplizieren(k, 1 / 3)
        Assert.Equal(3.33, k.Material, 6)
        Assert.Equal(1.11, k.Lohn, 6)
        Assert.Equal(0.37, k.Fremd, 6)
        ' MaterialEK is scaled but not rounded.
        Assert.Equal(7 / 3, k.MaterialEK, 6)
    End Sub

    <Fact>
    Public Sub Skontobetrag_folgt_dem_Prozentsatz_der_Bruttosumme()
        Dim k As New clsKalkulationDetails With {.Material = 1000}
        k.SkontoBetrag = 25
        ' 25 / 1000 = 2.5 %; with 3.33 %, 1000 gives 33.3.
        Assert.Equal(2.5, k.SkontoProzent, 6)
        ' An entered percentage is kept to two decimals: 3.333 % counts as 3.33 %.
        k.EingabeSkontoProzent = 3.333
        Assert.Equal(33.3, k.SkontoBetrag, 6)
    End Sub

End Class
