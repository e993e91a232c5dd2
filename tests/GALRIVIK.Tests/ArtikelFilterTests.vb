Imports Xunit
Imports GALRIVIK

''' <summary>The search window's filter panel, each source with its own fields, and the settings window.</summary>
Public Class ArtikelFilterTests

    <Fact>
    Public Sub Filterfelder_der_Quellen_stehen_im_Panel()
        Dim filter As New Artikel_Filter()
        ObjectHandler.MainForm = New Artikel_Suchen()
        ObjectHandler.propArtikel_Filter = filter
        For Each quelle In {(FilterModus.KNV, "Titelkategorisierung_Filter"), (FilterModus.VLB, "Sprache_Filter_VLB"), (FilterModus.Umbreit, "cmb_UmbreitEinschraenkung")}
            filter.SelectFilter(quelle.Item1, True)
            Assert.IsType(Of FlowLayoutPanel)(filter.Controls.Find(quelle.Item2, True).Single().Parent)
            ' A search button builds the search term from the source's fields.
            filter.Controls.Find("Titel_Filter", True).Single().Text = "Zauberberg"
            ObjectHandler.propSuchString.StichwortBasteln()
            Assert.Contains("Zauberberg", ObjectHandler.MainForm.Controls.Find("Suchbegriff", True).Single().Text)
        Next
    End Sub

    <Fact>
    Public Sub Einstellungen_oeffnen_sich()
        ' The order-quantity box shows its mask's prompt ("__") while the window is built. A configured
        ' installation, which asks for no first-start wizard.
        ObjectHandler.GlobaleVariablen.REG.setNetStart(False)
        Using fenster As New frmSettings()
            fenster.Show()
            Assert.True(fenster.Visible)
        End Using
    End Sub
End Class
