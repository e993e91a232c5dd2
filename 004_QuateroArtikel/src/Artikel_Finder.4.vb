' Connects the finder's window, tool bar, dealer list, filters and article list to the search and
' screens in the other part of the class. m_AufrufHKZ is the dealer that every search here passes
' to SucheStarten, and a click in the dealer list replaces it and searches again. The filter
' fields never query the database: they set the RowFilter of the DataTable that the last search
' put into grdArtikel, so a new search brings a fresh, unfiltered table. Entering an article row
' stores its number in m_MerkeArtikel and hands it to the article screen and, when shown, to the
' stock screen.
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten

''' <summary>
''' The handlers of the article finder: the screens its tool bar opens, the dealer list, the
''' filters and the article list.
''' </summary>
Partial Public Class Artikel_Finder

#Region "Fenster"

    Private Sub Artikel_Finder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' m_BeimLaden stays True for the whole load, so NurLager_Click does not start its own
        ' search while the form is being set up.
        m_BeimLaden = True
        m_grdHändler.HKZ = m_AufrufHKZ
        m_grdHändler.Refresh_Grid()
        HändlerBereich = m_AufrufHKZ
        ' The article screen is only created at load in this mode; otherwise ArtikelMainForm stays
        ' Nothing and ArtikelWechseln does nothing until the tool bar opens a screen.
        If MaskenModus = ArtikelMaskenModus.Finder_Artikelbearbeitung Then Subform_Besetzen("Artikel")
        ' A search runs at load only when one was asked for or an order number was handed in, so a
        ' plain finder opens with an empty list.
        If m_SucheGleichStarten OrElse Not UtilString.IsStringLeer(m_AufrufBestellNr) Then SucheStarten(m_AufrufHKZ, m_AufrufBestellNr)
        m_BeimLaden = False
    End Sub

    Private Sub Artikel_Finder_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        SuchBegriff.Focus()
    End Sub

    Private Sub Artikel_Finder_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The typing timer is stopped so its Tick cannot start a search on a window that is
        ' closing.
        TimerEingabe.Stop()
    End Sub

    ''' <summary>The shared finder is let go once it closes.</summary>
    Private Sub Artikel_Finder_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The shared reference is cleared only when it points to this window, so another finder
        ' closing leaves it in place.
        If m_Artikel_Finder Is Me Then m_Artikel_Finder = Nothing
    End Sub

    Private Sub Ausrichtung_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ausrichtung.Click
        HauptContainer.Orientation = If(HauptContainer.Orientation = Orientation.Vertical, Orientation.Horizontal, Orientation.Vertical)
    End Sub

    Private Sub Einklappen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Einklappen.Click
        HauptContainer.Panel1Collapsed = Not HauptContainer.Panel1Collapsed
        ' The button text shows the way the next click moves the search area.
        Einklappen.Text = If(HauptContainer.Panel1Collapsed, ">>>", "<<<")
    End Sub

    ''' <summary>A right click on the window's free areas offers its layout: the orientation and the collapsed search area.</summary>
    Private Sub Layout_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, HauptContainer.MouseDown, SplitContainer1.MouseClick
        ' Only the right button opens the menu; its items reuse the click handlers, which ignore
        ' sender and e, and the second label follows the current collapsed state.
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim PopUp As New Quatero.Basis.Forms.PopUp(Me)
        PopUp.AddItem("Ausrichtung wechseln", AddressOf Ausrichtung_Click)
        PopUp.AddItem(If(HauptContainer.Panel1Collapsed, "Suche einblenden", "Suche einklappen"), AddressOf Einklappen_Click)
        PopUp.Show()
    End Sub

    Private Sub HauptContainer_SplitterMoved(ByVal sender As Object, ByVal e As SplitterEventArgs) Handles HauptContainer.SplitterMoved
        ' The splitter distance is kept each time the user moves it.
        MerkePosSplitterContainer01 = HauptContainer.SplitterDistance
    End Sub

#End Region

#Region "Werkzeugleiste"

    Private Sub btnArtikel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnArtikel.Click
        Subform_Besetzen("Artikel")
    End Sub

    Private Sub btnLager_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLager.Click
        Subform_Besetzen("Lager")
    End Sub

    Private Sub btnAuswertung_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAuswertung.Click
        ' These buttons each open a new modeless window; Datanorm and Export get the current
        ' dealer.
        Call New Lager_Auswertung().Show()
    End Sub

    Private Sub btnDatanorm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDatanorm.Click
        Call New Artikel_Datanorm(m_AufrufHKZ, Me).Show()
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDrucken.Click
        Dim Listen As New Artikel_Drucken_Listen
        ' The list is limited to a dealer only when one is chosen; otherwise Listen keeps its own
        ' HKZ.
        If Not UtilString.IsStringLeer(m_AufrufHKZ) Then Listen.HKZ = m_AufrufHKZ
        Listen.Druck_ArtikelKurzListe(True, 0)
    End Sub

    Private Sub btnEinstellungen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEinstellungen.Click
        Quatero.Basis.Vorgaben.ProgramOptionsAufruf.OpenProgramOptions("Artikel")
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExport.Click
        Call New Artikel_Export(m_AufrufHKZ).Show()
    End Sub

    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport.Click
        Call New Artikel_Import().Show()
    End Sub

    Private Sub btnMakro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMakro.Click
        Call New Artikel_MakroBearbeiten().Show()
    End Sub

    Private Sub btnStapel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnStapel.Click
        Call New ArtikelStapelBearbeiten().Show()
    End Sub

    Private Sub btnWarengruppen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWarengruppen.Click
        Call New Artikel_RabWarPreisZusch(Artikel_RabWarPreisZusch.BearbeitungsArt.Warengruppen).Show()
    End Sub

    ''' <summary>A new article: the article screen comes up for entry.</summary>
    Private Sub ArtikelDazu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ArtikelDazu.Click, ArtikelDazu_a.Click
        ' Subform_Besetzen comes first so ArtikelMainForm is not Nothing, and ÄnderungenPrüfen
        ' runs before ArtikelNeu so the shown article's pending changes are dealt with before the
        ' new one replaces it.
        m_AnlegenGeklickt = True
        Subform_Besetzen("Artikel")
        ArtikelMainForm.ÄnderungenPrüfen()
        ArtikelMainForm.ArtikelNeu(m_AufrufHKZ)
    End Sub

    Private Sub HändlerDazu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HändlerDazu.Click
        ' ShowDialog waits until the dealer window is closed, so the refresh after it includes a
        ' newly added dealer.
        Call New Artikel_Händler(ArtikelHändlerStatus.Anlegen).ShowDialog(Me)
        m_grdHändler.Refresh_Grid()
    End Sub

#End Region

#Region "Händler und Lager"

    ''' <summary>The dealer clicked in the list limits the search.</summary>
    Private Sub m_grdHändler_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles m_grdHändler.MouseClick
        ' Nothing happens without a current row or a Nummer column; that column's value becomes
        ' the dealer for all later searches.
        If m_grdHändler.CurrentRow Is Nothing OrElse Not m_grdHändler.Columns.Contains("Nummer") Then Exit Sub
        m_AufrufHKZ = UtilString.NZ(m_grdHändler.CurrentRow.Cells("Nummer").Value, "")
        m_grdHändler.HKZ = m_AufrufHKZ
        HändlerBereich = m_AufrufHKZ
        SucheStarten(m_AufrufHKZ, SuchBegriff.Text)
    End Sub

    Private Sub ctlHändlerGrid_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles ctlHändlerGrid.Enter
        ' When LeerStarten is set, entering the dealer area loads the grid.
        If m_grdHändler.LeerStarten Then m_grdHändler.Refresh_Grid()
    End Sub

    ''' <summary>Dealer list shown, with macros, or none; each view keeps its own layout.</summary>
    Private Sub Anzeige_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles HändlerAnz.CheckedChanged, MakroAnz.CheckedChanged, OhneAnz.CheckedChanged, WiederHKZ.CheckedChanged
        ' CheckedChanged fires for the button that loses its check too; only the checked one goes
        ' on, so the work runs once per switch.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        ctlHändlerGrid.Visible = Not OhneAnz.Checked
        MaskenSpeicherModusSetzen(MaskenModus)
    End Sub

    Private Sub Lager_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles Lager.SelectionChangeCommitted
        ' When SelectedValue is empty or not a number, the current store is kept; the stock screen
        ' then reloads with True.
        AktuellesLager = UtilInt.NZ(Lager.SelectedValue, AktuellesLager)
        Dim LagerForm = TryCast(sfhLagerBearbeitung.SubForm, LagerMain)
        If LagerForm IsNot Nothing Then LagerForm.DatenAnzeigen(True)
    End Sub

    Private Sub grdLager_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdLager.MouseClick
        If grdLager.CurrentRow Is Nothing OrElse Not grdLager.Columns.Contains("Lagernummer") Then Exit Sub
        ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the handler is
        ' called directly.
        Lager.SelectedValue = grdLager.CurrentRow.Cells("Lagernummer").Value
        Lager_SelectionChangeCommitted(sender, e)
    End Sub

#End Region

#Region "Suche und Filter"

    Private Sub TimerEingabe_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerEingabe.Tick
        ' The timer is stopped first so each run of it starts one search.
        TimerEingabe.Stop()
        SucheStarten(m_AufrufHKZ, SuchBegriff.Text)
    End Sub

    Private Sub SuchBegriff_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SuchBegriff.MouseClick, SuchBegriff.MouseDown
        ' On a double click e.Clicks is 2, so the second click does not select all again.
        If e.Button = MouseButtons.Left AndAlso e.Clicks = 1 Then SuchBegriff.SelectAll()
    End Sub

    ''' <summary>Back to the whole list of the dealer.</summary>
    Private Sub btnSuchenZurück_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSuchenZurück.Click
        SuchBegriff.Text = ""
        ' With m_AufrufBestellNr cleared, SucheStarten no longer marks the article that was asked
        ' for.
        m_AufrufBestellNr = ""
        SucheStarten(m_AufrufHKZ, "")
    End Sub

    Private Sub NurLager_Click(ByVal sender As Object, ByVal e As EventArgs) Handles chkNurBestand.Click, chkNurLagerArtikel.Click, btnNurLagerArtikel.CheckedChanged
        ' Skipped during load, where Artikel_Finder_Load decides on the search itself.
        If Not m_BeimLaden Then SucheStarten(m_AufrufHKZ, SuchBegriff.Text)
    End Sub

    ''' <summary>Narrows the shown articles to the filter fields (begins-with, and price ranges).</summary>
    Private Sub FilterAnwenden()
        Dim Treffer = TryCast(grdArtikel.DataSource, DataTable)
        If Treffer Is Nothing Then Exit Sub
        Dim Bedingungen As New List(Of String)
        ' Beginnt adds a begins-with condition: quotes are doubled and * and % removed, so "12'3*"
        ' in Bestellnummer becomes Convert(BestellNr, 'System.String') LIKE '12''3*'.
        Dim Beginnt = Sub(Spalte As String, Wert As String)
                          If Treffer.Columns.Contains(Spalte) AndAlso Not UtilString.IsStringLeer(Wert) Then Bedingungen.Add("Convert(" & Spalte & ", 'System.String') LIKE '" & Wert.Replace("'", "''").Replace("*", "").Replace("%", "") & "*'")
                      End Sub
        ' Bereich adds a comparison only for numeric text, e.g. PreisVon "10" gives Brutto >=
        ' followed by ReplaceKomma of 10; columns missing from the table are skipped.
        Dim Bereich = Sub(Spalte As String, Wert As String, Vergleich As String)
                          If Treffer.Columns.Contains(Spalte) AndAlso IsNumeric(Wert) Then Bedingungen.Add(Spalte & " " & Vergleich & " " & UtilString.ReplaceKomma(CDbl(Wert)))
                      End Sub
        Beginnt("BestellNr", Bestellnummer_Filter.Text)
        Beginnt("ArtikelNummer", ArtikelNummer_Filter.Text)
        Beginnt("MatchCode", Matchcode_Filter.Text)
        Beginnt("Text1", Kurztext_Filter.Text)
        Beginnt("RabattGr", RabattGr_Filter.Text)
        Beginnt("Warengruppe", WarenGruppe_Filter.Text)
        Bereich("Brutto", PreisVon_Filter.Text, ">=")
        Bereich("Brutto", PreisBis_Filter.Text, "<=")
        Bereich("Netto", EKVon_Filter.Text, ">=")
        Bereich("Netto", EkBis_Filter.Text, "<=")
        ' With no conditions, Join gives an empty filter and every row of the table is shown
        ' again.
        Treffer.DefaultView.RowFilter = String.Join(" AND ", Bedingungen)
        StatusAnzeigen(Treffer.DefaultView.Count & " Artikel gefunden", False)
    End Sub

    Private Sub Filter_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilter.Click, ArtikelNummer_Filter.Leave, Bestellnummer_Filter.Leave,
            Matchcode_Filter.Leave, Kurztext_Filter.Leave, PreisVon_Filter.Leave, PreisBis_Filter.Leave, EKVon_Filter.Leave, EkBis_Filter.Leave,
            RabattGr_Filter.Leave, WarenGruppe_Filter.Leave
        FilterAnwenden()
    End Sub

    Private Sub btnFilterLöschen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFilterLöschen.Click
        ' After all ten fields are cleared, FilterAnwenden sets an empty RowFilter.
        For Each Feld As Control In {ArtikelNummer_Filter, Bestellnummer_Filter, Matchcode_Filter, Kurztext_Filter, PreisVon_Filter, PreisBis_Filter, EKVon_Filter, EkBis_Filter, RabattGr_Filter, WarenGruppe_Filter}
            Feld.Text = ""
        Next
        FilterAnwenden()
    End Sub

#End Region

#Region "Artikelliste"

    Private Sub grdArtikel_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdArtikel.RowEnter
        ' RowIndex is negative for the header; a grid without the Nummer column is ignored.
        If e.RowIndex < 0 OrElse Not grdArtikel.Columns.Contains("Nummer") Then Exit Sub
        m_MerkeArtikel = UtilInt.NZ(grdArtikel.Rows(e.RowIndex).Cells("Nummer").Value, 0)
        ArtikelWechseln()
    End Sub

    ''' <summary>The chosen article (m_MerkeArtikel) into the article screen, and the stock screen on it.</summary>
    Private Sub ArtikelWechseln()
        ' Exits when there is no article screen, when ArtikelDatenInFormAnzeigen is off, or when
        ' the row's number is empty and NZ turned it into 0.
        If ArtikelMainForm Is Nothing OrElse Not ArtikelDatenInFormAnzeigen OrElse m_MerkeArtikel = 0 Then Exit Sub
        ArtikelMainForm.ÄnderungenPrüfen()
        ArtikelMainForm.ArtikelAnzeigen(m_MerkeArtikel)
        Dim LagerForm = TryCast(sfhLagerBearbeitung.SubForm, LagerMain)
        ' A hidden stock screen is not reloaded here.
        If LagerForm IsNot Nothing AndAlso sfhLagerBearbeitung.Visible Then LagerForm.DatenAnzeigen()
    End Sub

    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdArtikel.MouseDown
        ' HitTest gives a negative row for the header or the empty area, so only a left press on a
        ' data row prepares a drag.
        m_MouseDown = e.Button = MouseButtons.Left AndAlso grdArtikel.HitTest(e.X, e.Y).RowIndex >= 0
    End Sub

    ''' <summary>Dragging an article ("HKZ" Tab "BestellNr") to the sub-articles or references of the article screen.</summary>
    Private Sub grdArtikel_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdArtikel.MouseMove
        ' The drag starts on the first move with the left button held; clearing m_MouseDown allows
        ' one drag per press.
        If Not m_MouseDown OrElse e.Button <> MouseButtons.Left OrElse grdArtikel.CurrentRow Is Nothing Then Exit Sub
        m_MouseDown = False
        Dim Zeile = grdArtikel.CurrentRow
        ' The text is the dealer, a tab and the order number of the current row, e.g. dealer 7 and
        ' order number A100 give 7, tab, A100.
        grdArtikel.DoDragDrop(UtilString.NZ(Zeile.Cells("HKZ").Value, "") & ControlChars.Tab & UtilString.NZ(Zeile.Cells("BestellNr").Value, ""), DragDropEffects.Copy)
    End Sub

    Private Sub grdArtikel_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grdArtikel.MouseClick
        ' A click without a drag clears the prepared drag.
        m_MouseDown = False
    End Sub

#End Region

End Class
