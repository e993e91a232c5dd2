' A Windows Forms screen that lists customers through a Gutschrift filter and shows three detail
' grids for the selected customer: open Gutschriften, open invoices, and Gutschriften already
' booked against invoices. On load, the filter and the loose-search flag are read from the
' registry. The filter is saved again when the form closes, and the flag is saved whenever it is
' toggled. Booking pairs the selected open Gutschrift with the selected open invoice, and
' reversing works from the booked grid. Both go through DebiConnect and then reload the detail
' grids for the stored customer number. Right-click menus and selection changes in the detail
' grids feed one shared debtor display form.
Imports Quatero.Basis.Forms
Imports System.Windows.Forms

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilLong
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.Datentypen.UtilDouble
Imports Quatero.Basis.Datentypen.UtilDate
Imports Quatero.Basis.Datentypen.UtilTime
Imports Quatero.Basis.Datentypen.UtilInt
Imports Quatero.Basis.Registry

Public Class DebiVerwGutschriftenVerw
    ''' <summary>
    ''' The active filter. It is replaced with a new object by each menu choice or search, and the
    ''' one active at close is what the next load restores.
    ''' </summary>
    Dim m_Filter As DebiVerwGutschriftenFilter
    ''' <summary>
    ''' Used only when a search filter is built from the search box, so toggling it does not rerun
    ''' the current list; it applies from the next Enter onward.
    ''' </summary>
    Private m_UngenaueSuche As Boolean

    ''' <summary>
    ''' Customer number from the last selected row of grdKunden; booking and reversing reload the
    ''' details for this number rather than rereading the grid.
    ''' </summary>
    Private m_KdNr As Integer
    ''' <summary>
    ''' Filled at right-click time because the popup display handlers receive no row information.
    ''' grdOffeneRech and grdVerbGs set this field, while grdOffeneGs leaves it holding its earlier
    ''' value.
    ''' </summary>
    Private m_AuswahlRechNummer As String
    Private m_AuswahlGsNummer As String

    Private Sub DebiVerwGutschriftenVerw_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loose search defaults to True when nothing is stored yet.
        m_UngenaueSuche = RegistryBool.GetSetting(RegistrySection.Melderio, "GsVerwUngenaueSuche", True)
        m_Filter = RegistryObject.GetSetting(RegistrySection.Melderio, "DebiGsVerwFilter", GetType(DebiVerwGutschriftenFilter), Nothing)

        ' A missing stored filter falls back to the open-Gutschriften view.
        If m_Filter Is Nothing Then
            m_Filter = New DebiVerwGutschriftenFilter()
            m_Filter.Art = DebiVerwGutschriftenAuswahlOption.OffeneGutschriften
        End If

        ShowData(m_Filter)
    End Sub

    Private Sub DebiVerwGutschriftenVerw_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        RegistryObject.SaveSetting(RegistrySection.Melderio, "DebiGsVerwFilter", m_Filter)
    End Sub

    ''' <summary>
    ''' Binds the result through bs so the navigator and the grid share one current position; the
    ''' result must contain a GsBetrag column, because its format and header are set right after
    ''' binding.
    ''' </summary>
    Private Sub ShowData(ByVal Filter As DebiVerwGutschriftenFilter)

        bs.DataSource = DebiConnect.GetDebitoren_GutschriftenGefiltert(Filter)
        bNavGrdKunden.BindingSource = bs

        grdKunden.DataSource = bs
        grdKunden.SetColumnFormat("GsBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
        grdKunden.Columns("GsBetrag").HeaderText = "offener GsBetrag"
 
    End Sub

    ''' <summary>
    ''' Runs three separate queries for one customer. The same option values used by the filter
    ''' select open versus booked rows here. Rebinding these grids can raise their SelectionChanged
    ''' handlers, which refresh the display form if it is open.
    ''' </summary>
    Private Sub ShowDetails(ByVal KdNr As Integer)
        grdOffeneGs.DataSource = DebiConnect.GetDebitoren_GutschriftenAuswahl(DebiVerwGutschriftenAuswahlOption.OffeneGutschriften, KdNr)
        ' This grid's number column is passed to DebitorAnzeigen just like invoice numbers, hence
        ' the combined header.
        grdOffeneGs.Columns("GsNr").HeaderText = "GsNr/RechNr"
        grdOffeneGs.SetColumnFormat("Datum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
        grdOffeneGs.SetColumnFormat("GsBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)

        grdOffeneRech.DataSource = DebiConnect.GetOffeneDebitoren(KdNr)
        grdOffeneRech.SetColumnFormat("RechDatum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
        grdOffeneRech.SetColumnFormat("OPBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)

        grdVerbGs.DataSource = DebiConnect.GetDebitoren_GutschriftenAuswahl(DebiVerwGutschriftenAuswahlOption.VerrechneteGutschriften, KdNr)
        grdVerbGs.SetColumnFormat("VerbDatum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
        grdVerbGs.SetColumnFormat("GsBetrag", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
    End Sub

    Private Sub txtSuchBegriff_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSuchBegriff.KeyDown
        ' Only Enter starts a search; the new filter replaces any menu-chosen view.
        If e.KeyCode = Keys.Enter Then
            m_Filter = New DebiVerwGutschriftenFilter(txtSuchBegriff.Text, m_UngenaueSuche)
            ShowData(m_Filter)
        End If
    End Sub

    Private Sub btnMenue_Click(sender As Object, e As EventArgs) Handles btnMenue.Click
        Dim mnu As New PopUp(Me)
        mnu.AddItem("Kunden mit offenen Gutschriften", New EventHandler(AddressOf popUp_Menue_OffeneGutschriften_Click))
        mnu.AddItem("Kunden mit verrechneten Gutschriften", New EventHandler(AddressOf popUp_Menue_VerrechneteGutschriften_Click))
        mnu.AddItem("Alle Gutschriften", New EventHandler(AddressOf popUp_Menue_AlleGutschriften_Click))
        mnu.AddItemSeperator()
        ' The loose-search entry gets the extra "Auswahl" argument only while the flag is on, so
        ' the menu reflects the current state.
        If m_UngenaueSuche Then
            mnu.AddItem("Ungenaue Suche", "Auswahl", New EventHandler(AddressOf popUp_UngenaueSuche_Click))
        Else
            mnu.AddItem("Ungenaue Suche", New EventHandler(AddressOf popUp_UngenaueSuche_Click))
        End If
        mnu.Show()
    End Sub

    Private Sub grdKunden_SelectionChanged(sender As Object, e As EventArgs) Handles grdKunden.SelectionChanged
        ' The KdNr cell value goes through UtilInt.NZ before it is stored and used to load the
        ' details.
        If Not grdKunden.SelectedRows Is Nothing AndAlso grdKunden.SelectedRows.Count > 0 Then
            m_KdNr = UtilInt.NZ(grdKunden.SelectedRows(0).Cells("KdNr").Value)
            ShowDetails(m_KdNr)
        End If
    End Sub

    Private Sub grdOffeneGs_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdOffeneGs.CellMouseDown
        ' Only right clicks on data rows count; the header row has RowIndex -1. The row is
        ' selected first so SelectedRows(0) here and in GutschriftVerbuchen refer to the clicked
        ' row. Booking from this menu still needs a selected row in grdOffeneRech.
        If e.Button = MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                grdOffeneGs.SelectRow(e.RowIndex)
                m_AuswahlGsNummer = UtilString.NZ(grdOffeneGs.SelectedRows(0).Cells("GsNr").Value)
                Dim mnu As New PopUp(Me)
                mnu.AddItem("Gutschrift verbuchen", "BuchenAuf", New EventHandler(AddressOf popUp_GutschriftVerbuchen_Click))
                mnu.AddItemSeperator()
                mnu.AddItem("Gutschrift " & m_AuswahlGsNummer & " anzeigen", "Debitor", New EventHandler(AddressOf popUp_GutschrfitAnzeigen_Click))
                mnu.Show()
            End If
        End If
    End Sub

    Private Sub grdOffeneRech_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdOffeneRech.CellMouseDown
        If e.Button = MouseButtons.Right Then
            ' Same pattern as the Gutschrift grid; booking from here still needs a selected row in
            ' grdOffeneGs.
            If e.RowIndex >= 0 Then
                grdOffeneRech.SelectRow(e.RowIndex)
                m_AuswahlRechNummer = UtilString.NZ(grdOffeneRech.SelectedRows(0).Cells("RechNr").Value)
                Dim mnu As New PopUp(Me)
                mnu.AddItem("Gutschrift verbuchen", "BuchenAuf", New EventHandler(AddressOf popUp_GutschriftVerbuchen_Click))
                mnu.AddItemSeperator()
                mnu.AddItem("Rechnung " & m_AuswahlRechNummer & " anzeigen", "Debitor", New EventHandler(AddressOf popUp_RechnungAnzeigen_Click))
                mnu.Show()
            End If
        End If
    End Sub

    Private Sub grdVerbGs_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdVerbGs.CellMouseDown
        If e.Button = MouseButtons.Right Then
            ' Both numbers are captured, because the menu offers to display either document of the
            ' booked pair.
            If e.RowIndex >= 0 Then
                grdVerbGs.SelectRow(e.RowIndex)
                m_AuswahlRechNummer = UtilString.NZ(grdVerbGs.SelectedRows(0).Cells("RechNr").Value)
                m_AuswahlGsNummer = UtilString.NZ(grdVerbGs.SelectedRows(0).Cells("GsNr").Value)
                Dim mnu As New PopUp(Me)
                mnu.AddItem("Gutschrift ausbuchen", "BuchenRueck", New EventHandler(AddressOf popUp_GutschriftAusbuchen_Click))
                mnu.AddItemSeperator()
                mnu.AddItem("Rechnung " & m_AuswahlRechNummer & " anzeigen", "Debitor", New EventHandler(AddressOf popUp_RechnungAnzeigen_Click))
                mnu.AddItem("Gutschrift " & m_AuswahlGsNummer & " anzeigen", "Debitor", New EventHandler(AddressOf popUp_GutschrfitAnzeigen_Click))
                mnu.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One shared display form; it is reused while visible and replaced by a new one once it is
    ''' closed or hidden.
    ''' </summary>
    Private _CurrentAnzeigeDebiForm As Quatero.Debitoren.DebiVerw

    Private Sub grdOffeneGs_SelectionChanged(sender As Object, e As EventArgs) Handles grdOffeneGs.SelectionChanged
        ' Selection only updates an already visible display form and never opens one. The local
        ' named RechNr holds the GsNr value here.
        If Not _CurrentAnzeigeDebiForm Is Nothing AndAlso _CurrentAnzeigeDebiForm.Visible Then
            If grdOffeneGs.SelectedRows.Count > 0 Then
                Dim RechNr As String = UtilString.NZ(grdOffeneGs.SelectedRows(0).Cells("GsNr").Value)
                DebitorAnzeigen(RechNr)
            End If
        End If
    End Sub

    Private Sub grdOffeneRech_SelectionChanged(sender As Object, e As EventArgs) Handles grdOffeneRech.SelectionChanged
        ' Same follow-the-selection behaviour as grdOffeneGs, using the invoice number.
        If Not _CurrentAnzeigeDebiForm Is Nothing AndAlso _CurrentAnzeigeDebiForm.Visible Then
            If grdOffeneRech.SelectedRows.Count > 0 Then
                Dim RechNr As String = UtilString.NZ(grdOffeneRech.SelectedRows(0).Cells("RechNr").Value)
                DebitorAnzeigen(RechNr)
            End If
        End If
    End Sub

    Private Sub grdVerbGs_SelectionChanged(sender As Object, e As EventArgs) Handles grdVerbGs.SelectionChanged
        ' The booked grid follows by GsNr, not by its RechNr column.
        If Not _CurrentAnzeigeDebiForm Is Nothing AndAlso _CurrentAnzeigeDebiForm.Visible Then
            If grdVerbGs.SelectedRows.Count > 0 Then
                Dim RechNr As String = UtilString.NZ(grdVerbGs.SelectedRows(0).Cells("GsNr").Value)
                DebitorAnzeigen(RechNr)
            End If
        End If
    End Sub

    Private Sub btnGutschriftVerb_Click(sender As Object, e As EventArgs) Handles btnGutschriftVerb.Click
        GutschriftVerbuchen()
    End Sub

    Private Sub btnGutschriftAusb_Click(sender As Object, e As EventArgs) Handles btnGutschriftAusb.Click
        GutschriftAusbuchen()
    End Sub

    ''' <summary>
    ''' Works from the current grid selections, not from the m_Auswahl fields. Each missing
    ''' selection shows a hint and stops before anything is booked.
    ''' </summary>
    Private Sub GutschriftVerbuchen()
        If grdOffeneGs.SelectedRows Is Nothing OrElse Not grdOffeneGs.SelectedRows.Count > 0 Then
            MsgBox("Keine offene Gutschrift ausgewählt!", MsgBoxStyle.Information, "!!! Hinweis !!!")
            Return
        End If

        If grdOffeneRech.SelectedRows Is Nothing OrElse Not grdOffeneRech.SelectedRows.Count > 0 Then
            MsgBox("Keine offene Rechnung ausgewählt!", MsgBoxStyle.Information, "!!! Hinweis !!!")
            Return
        End If

        Dim GsNr As String = UtilString.NZ(grdOffeneGs.SelectedRows(0).Cells("GsNr").Value)
        Dim RechNr As String = UtilString.NZ(grdOffeneRech.SelectedRows(0).Cells("RechNr").Value)

        ' Argument order is GsNr then RechNr; GutschriftAusbuchen passes them the other way round.
        ' Afterwards only the detail grids reload, so grdKunden keeps its amounts until ShowData
        ' runs again.
        DebiConnect.Debitoren_Gutschrift_Verbuchen(GsNr, RechNr)
        EvrovanMsgBox.Show("Gutschrift erfolgreich verbucht!", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "DebiGsVerw", "GutschriftVerbuchen")
        ShowDetails(m_KdNr)
    End Sub

    ''' <summary>
    ''' Needs a selected row in grdVerbGs only; the amount passed is taken from VerbBetrag, not from
    ''' GsBetrag.
    ''' </summary>
    Private Sub GutschriftAusbuchen()
        If grdVerbGs.SelectedRows Is Nothing OrElse Not grdVerbGs.SelectedRows.Count > 0 Then
            MsgBox("Keine verbuchte Gutschrift ausgewählt!", MsgBoxStyle.Information, "!!! Hinweis !!!")
            Return
        End If

        Dim GsNr As String = UtilString.NZ(grdVerbGs.SelectedRows(0).Cells("GsNr").Value)
        Dim RechNr As String = UtilString.NZ(grdVerbGs.SelectedRows(0).Cells("RechNr").Value)
        Dim GsBetrag As Double = UtilDouble.NZ(grdVerbGs.SelectedRows(0).Cells("VerbBetrag").Value)

        ' A booked row without an invoice number is rejected before anything is reversed.
        If IsStringLeer(RechNr) Then
            MsgBox("Die Gutschrift ist mit keiner Rechnung verbucht!", MsgBoxStyle.Information, "!!! Hinweis !!!")
            Return
        End If

        ' Argument order here is RechNr, GsNr, amount.
        DebiConnect.Debitoren_GutschriftAusbuchen(RechNr, GsNr, GsBetrag)
        EvrovanMsgBox.Show("Gutschrift erfolgreich ausgebucht!", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "DebiGsVerw", "GutschriftAusbuchen")
        ShowDetails(m_KdNr)
    End Sub

    ''' <summary>
    ''' Used for both Gutschrift and invoice numbers. When there is no form or it is hidden, a new
    ''' one comes from DebitorenNeuÖffnen and is kept; otherwise the visible form is told to show
    ''' the number.
    ''' </summary>
    Private Sub DebitorAnzeigen(ByVal RechNr As String)
        If _CurrentAnzeigeDebiForm Is Nothing OrElse Not _CurrentAnzeigeDebiForm.Visible Then
            _CurrentAnzeigeDebiForm = DebiConnect.DebitorenNeuÖffnen(RechNr)
        Else
            _CurrentAnzeigeDebiForm.ShowDebitor(RechNr)
        End If
    End Sub

#Region "popUps"
    Protected Sub popUp_Menue_OffeneGutschriften_Click(sender As Object, e As EventArgs)
        ' Each menu view starts from a fresh filter with only Art set, dropping any previous
        ' search text.
        m_Filter = New DebiVerwGutschriftenFilter
        m_Filter.Art = DebiVerwGutschriftenAuswahlOption.OffeneGutschriften
        ShowData(m_Filter)
    End Sub

    Protected Sub popUp_Menue_VerrechneteGutschriften_Click(sender As Object, e As EventArgs)
        m_Filter = New DebiVerwGutschriftenFilter
        m_Filter.Art = DebiVerwGutschriftenAuswahlOption.VerrechneteGutschriften
        ShowData(m_Filter)
    End Sub

    Protected Sub popUp_Menue_AlleGutschriften_Click(sender As Object, e As EventArgs)
        m_Filter = New DebiVerwGutschriftenFilter
        m_Filter.Art = DebiVerwGutschriftenAuswahlOption.Alle
        ShowData(m_Filter)
    End Sub

    Protected Sub popUp_UngenaueSuche_Click(sender As Object, e As EventArgs)
        ' Flips the flag and saves it at once; the displayed list stays unchanged.
        m_UngenaueSuche = IIf(m_UngenaueSuche, False, True)
        RegistryBool.SaveSetting(RegistrySection.Melderio, "GsVerwUngenaueSuche", m_UngenaueSuche)
    End Sub

    Protected Sub popUp_GutschriftVerbuchen_Click(sender As Object, e As EventArgs)
        GutschriftVerbuchen()
    End Sub

    Protected Sub popUp_GutschriftAusbuchen_Click(sender As Object, e As EventArgs)
        GutschriftAusbuchen()
    End Sub
    
    Protected Sub popUp_RechnungAnzeigen_Click(sender As Object, e As EventArgs)
        ' Relies on the number captured during the last right click, since the handler receives no
        ' row.
        DebitorAnzeigen(m_AuswahlRechNummer)
    End Sub

    Protected Sub popUp_GutschrfitAnzeigen_Click(sender As Object, e As EventArgs)
        DebitorAnzeigen(m_AuswahlGsNummer)
    End Sub
#End Region

End Class
