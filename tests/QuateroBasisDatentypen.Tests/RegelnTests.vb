' Covers three rule sets under German culture. These are the Kölner Phonetik codes built word by
' word, the Easter date and statutory holidays of the holiday class, and clsRundung's distribution
' of a rounding difference over the amounts passed to it.
Imports Quatero.Basis.Datentypen
Imports Xunit

Public Class RegelnTests
    Inherits DeutscheKultur

    <Fact>
    Public Sub KoelnerPhonetik_JeWortEinCode()
        ' Each word becomes one code followed by a space; Meier and Mayr sound alike and share a
        ' code.
        Assert.Equal("657 67 67 ", PhonetischeSuche.CreatePhoneticString("Müller Meier Mayr"))
        Assert.Equal(PhonetischeSuche.CreatePhoneticString("Mueller"), PhonetischeSuche.CreatePhoneticString("Müller"))
        ' ph wie f, Anfangs-C vor h wie k, x wie ks.
        Assert.Equal("351 47823 4837 ", PhonetischeSuche.CreatePhoneticString("Philipp Christoph Xaver"))
        ' The leading vowel gives 0, and the doubled n yields a single 6.
        Assert.Equal("06 ", PhonetischeSuche.CreatePhoneticString("Anna"))
    End Sub

    <Fact>
    Public Sub Ostern_UndGesetzlicheFeiertage()
        Dim f As New EvrovanFeiertage
        Assert.Equal(New DateTime(2024, 3, 31), f.Easter(2024))
        Assert.Equal(New DateTime(2025, 4, 20), f.Easter(2025))
        ' Sonderfälle der Gauß-Regel.
        Assert.Equal(New DateTime(1981, 4, 19), f.Easter(1981))
        Assert.Equal(New DateTime(2049, 4, 18), f.Easter(2049))
        ' The Easter Monday field must be set before asking; here it is the day after Easter.
        f.dtmOstermontag = f.Easter(2024).AddDays(1)
        ' A time on Easter Monday still counts, so only the date part is compared; the Tuesday
        ' after is no holiday.
        Assert.True(f.isGesetzlichFeiertag(New DateTime(2024, 4, 1, 10, 0, 0)))
        Assert.False(f.isGesetzlichFeiertag(New DateTime(2024, 4, 2)))
    End Sub

    <Fact>
    Public Sub Rundungsdifferenz_GehtAnDenErstenGroesstenBetrag()
        Dim t1 As Double = 10 / 3, t2 As Double = 10 / 3
        Dim t3 As Object = 10 / 3
        ' Each third rounds to 3.33, and the three sum to 9.99 against the total of 10. The
        ' missing 0.01 goes to the first of the equally largest values, and the second flag writes
        ' the rounded values back to the arguments.
        clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstRundenDannSummieren Or clsRundung.TypRundungsvariante.GelieferteWerteAktualisieren,
                                                10, 2, t1, t2, t3)
        Assert.Equal(3.34, t1, 10)
        Assert.Equal(3.33, t2, 10)
        Assert.Equal(3.33, CDbl(t3), 10)
    End Sub

    <Fact>
    Public Sub Rundungsdifferenz_ErstSummierenLaesstBetraegeUnveraendert()
        Dim t1 As Double = 10 / 3, t2 As Double = 10 / 3
        Dim t3 As Object = 10 / 3
        ' Without the write-back flag, the passed values keep their unrounded thirds.
        clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstSummierenDannRunden, 10, 2, t1, t2, t3)
        Assert.Equal(10 / 3, t1)
        Assert.Equal(10 / 3, CDbl(t3))
    End Sub
End Class
