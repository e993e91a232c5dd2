Imports Quatero.Basis
Imports Xunit

''' <summary>Nummernkreise: the kinds named after their tables draw their own numbers.</summary>
<Collection("Datenbank")>
Public Class NummernkreiseTests

    Public Sub New(server As ServerFixture)
        App.Softwarehaus = 1
        App.IsTest = True
        ZugriffRecht.CurrentMandant = 1
    End Sub

    ''' <summary>A new number of the kind; a box it leaves open (a kind without numbering) is closed.</summary>
    Private Shared Function Nummer(Art As Nummernkreise.Beleg) As String
        Using zu As New Timer With {.Interval = 100}
            AddHandler zu.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
            zu.Start()
            Return New Nummernkreise(Art).NeueNummer()
        End Using
    End Function

    <Fact>
    Public Sub EachTableKindCountsOnFromItsOwnLastNumber()
        Assert.Equal("1", Nummer(Nummernkreise.Beleg.Table_DebiVerw_Mahnlauf))
        Assert.Equal("2", Nummer(Nummernkreise.Beleg.Table_DebiVerw_Mahnlauf))
        Assert.Equal("1", Nummer(Nummernkreise.Beleg.Table_base_MassnahmenVorlagen))
    End Sub
End Class
