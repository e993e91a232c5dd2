' Opens the FiBu export window against an Access application object. Its Makros entries answer the
' form's macro calls, and its RunCalls list records them. A booking is inserted first. The test
' checks that the booking date starts empty, that the booking shows in the preview grid, and that
' the export macro receives the sort order. The Finally block deletes the booking, closes the form
' and restores the App flags for the other tests.
Imports Quatero.Basis
Imports Quatero.FiBu
Imports Xunit

''' <summary>The FiBu export window as it opens: an empty booking-date choice, the preview and the export to the host.</summary>
Partial Public Class FiBuExportTests

    <Fact>
    Public Sub TheWindowPreviewsAndExportsWithAnEmptyDateChoice()
        Buchung("R-9", Date.Today, -50)
        Dim access As New Microsoft.Office.Interop.Access.Application
        ' The unlock macro answers True, and the export macro answers False.
        access.Makros("FiBuFreigeschalten") = Function(a) True
        access.Makros("Fibu_AuswahlExportieren") = Function(a) False
        App.AccessApplication = access
        ' IsTest is switched off so the form goes through the AccessApplication set above.
        App.IsTest = False
        Dim frm As New FiBuExportEingrenzung(FiBuExportFilter.ModulOption.Debitoren)
        Try
            frm.Show()
            Dim Datum = frm.Controls.Find("ctlEingBuchDatum", True).Single()
            Assert.Equal("", Datum.Text)
            Dim Tabs = CType(frm.Controls.Find("tabCtl", True).Single(), TabControl)
            Tabs.SelectedIndex = 1
            Dim Zeilen = CType(frm.Controls.Find("grdAuswahl", True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow)()
            Assert.Contains("R-9", Zeilen.Select(Function(r) CStr(r.Cells("RechNr").Value)))
            CType(frm.Controls.Find("btnExport", True).Single(), Button).PerformClick()
            Dim Export = access.RunCalls.Single(Function(c) CStr(c(0)) = "Fibu_AuswahlExportieren")
            ' The export macro's fourth argument is the sort order of the selection.
            Assert.Equal("RechnungDatum ASC", Export(3))
        Finally
            ' The booking is removed here because it was inserted outside the tests' own setup.
            FiBuConnect.SqlConnector.RunSql("DELETE FROM DebiVerw_Buchungen WHERE RechNr = 'R-9'")
            frm.Close()
            App.IsTest = True
            App.AccessApplication = Nothing
        End Try
    End Sub
End Class
