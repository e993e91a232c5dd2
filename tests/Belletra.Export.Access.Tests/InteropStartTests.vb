Imports Quatero.Basis.Datenbank
Imports Xunit

''' <summary>The Access front end's calls into InteropStart (012), on the LiBraS database.</summary>
Public Class InteropStartTests
    Implements IClassFixture(Of LibrasFixture)

    Public Sub New(db As LibrasFixture)
        Quatero.Basis.App.IsTest = True
    End Sub

    ''' <summary>The debtors' FiBu export opens with the invoiced customer in its name range; its preview lists the customer's booking.</summary>
    <Fact>
    Public Sub ÖffneFibuShowsTheDebtorsFiBuExport()
        SqlConnect.RunSql("INSERT INTO Adressen (Gruppe, Nummer, SuchName, Name1) VALUES (1, 501, 'Leser', 'Lea Leser')")
        SqlConnect.RunSql("INSERT INTO DebiVerw_Rechnungen (RechNr, KdNr, VorgNr, RechDatum, Konto, UST) VALUES ('R-1', 501, 'V-1', GETDATE(), '8400', 7)")
        SqlConnect.RunSql("INSERT INTO DebiVerw_Buchungen (KdNr, VorgNr, RechNr, Datum, Betrag, KontoFiBu, KontoEvrovan, OPBerechnung, FiBuGebucht) VALUES (501, 'V-1', 'R-1', GETDATE(), -21.40, '10000', 'Rechnung', 1, 0)")
        Dim start As New Belletra.Export.Access.InteropStart()
        start.ÖffneFibu()
        Dim f = Application.OpenForms.OfType(Of Quatero.FiBu.FiBuExportEingrenzung)().Single()
        Assert.True(f.Visible)
        Dim namen = CType(f.Controls.Find("cmbAdrNameVon", True)(0), ComboBox)
        Assert.Contains("Leser", namen.AutoCompleteCustomSource.Cast(Of String)())
        ' What the preview tab shows.
        Dim auswahl = Quatero.FiBu.FiBuConnect.GetFiBu_ExportEingrenzung(New Quatero.FiBu.FiBuExportFilter()).DataTable
        Assert.Equal("Lea Leser|8400", auswahl.Rows(0)("Name1") & "|" & auswahl.Rows(0)("GegenKonto"))
        f.Close()
    End Sub
End Class
