Imports Xunit

''' <summary>The Access front end's calls into InteropStart (012).</summary>
Public Class InteropStartTests
    Implements IClassFixture(Of ServerFixture)

    Public Sub New(server As ServerFixture)
        Quatero.Basis.App.IsTest = True
    End Sub

    <Fact>
    Public Sub ÖffneFibuShowsTheDebtorsFiBuExport()
        Dim start As New Belletra.Export.Access.InteropStart()
        start.ÖffneFibu()
        Dim f = Application.OpenForms.OfType(Of Quatero.FiBu.FiBuExportEingrenzung)().Single()
        Assert.True(f.Visible)
        f.Close()
    End Sub
End Class
