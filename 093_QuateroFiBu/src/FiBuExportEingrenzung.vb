' A form to narrow down accounting records for the debtor or creditor module, show them in a
' selection grid, and then either export the checked rows through an Access routine or lock them
' under GoBD, depending on the window mode. The embedded FiBuEingrenzung sub-form supplies the
' filter. ShowData queries with it and binds the result through bs to grdAuswahl, keeping SqlRe as
' the shared result. Every action first calls AuswahlSpeichern so the check marks are stored,
' because the following FiBuConnect calls receive no row list. Right-click and selection changes
' open or refresh a debtor or creditor display form, which is kept in a field for reuse.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls.CtlCode.GridKontenAuswahl
Imports Quatero.Basis.Datenbank
Public Class FiBuExportEingrenzung

    Private m_Modul As FiBuExportFilter.ModulOption
    Private m_FensterModus As FiBuExportFensterModus
    ''' <summary>
    ''' Result of the last ShowData query. AuswahlSpeichern writes it back, so a query must have run
    ''' before saving.
    ''' </summary>
    Private SqlRe As SqlConnectResult
    ''' <summary>
    ''' The display forms are reused while still visible; a closed or hidden one is replaced by a
    ''' newly opened form.
    ''' </summary>
    Private _CurrentAnzeigeDebiForm As FiBuConnect.IDebiVerwBase
    Private _CurrentAnzeigeKrediForm As FiBuConnect.IKrediVerwBase

    ''' <summary>
    ''' Without an explicit mode, the window behaves as a plain FiBu export.
    ''' </summary>
    Public Sub New(ByVal Modul As FiBuExportFilter.ModulOption)
        Me.New(Modul, FiBuExportFensterModus.FiBuExport)
    End Sub

    Public Sub New(ByVal Modul As FiBuExportFilter.ModulOption, FensterModus As FiBuExportFensterModus)
        InitializeComponent()
        m_Modul = Modul
        m_FensterModus = FensterModus
        ' The grid's layout key depends on the module, so it can only be set after m_Modul is
        ' assigned.
        Me.grdAuswahl.EvrovanDGVRegistryKey = GetEvrovanGrdAuswahlRegKey()
    End Sub

    Private Sub FiBuExportEingrenzung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormular()
        ' Only the two named modes hide a group; any other mode value leaves both GoBD and FiBu
        ' elements visible.
        If m_FensterModus = FiBuExportFensterModus.FiBuExport Then
            'keine GoBD Elemente einblenden
            FelderEinAusBlenden("GoBDElemente", False)
        Else
            If m_FensterModus = FiBuExportFensterModus.GoBDFestschreiben Then
                'keine FiBu Elemente einblenden
                FelderEinAusBlenden("FiBuElemente", False)
            End If
        End If
    End Sub

#Region "Formular laden"
    Private Sub LoadFormular()
        'Combobox für Sortieung
        Dim strUebergabeKreditor As String = "", strStartHinzufügenKredi As String = ""
        If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then
            strUebergabeKreditor = "KdNr"
        ElseIf m_Modul = FiBuExportFilter.ModulOption.Kreditoren Then
            strUebergabeKreditor = "LiefNr"
            strStartHinzufügenKredi = "11;BelegNr;"
        End If
        ' The sub-form reports changes of its export-status choice through this delegate, which
        ' switches the reset button.
        Dim FiBuEingrenzung As New FiBuEingrenzung(m_Modul, m_FensterModus, New FiBuEingrenzung.DelFibuStatusFilterGeändert(AddressOf FiBuEingrenzung_FiBuStatusGeändert))
        FormHolderEingrenzung.SubForm = FiBuEingrenzung
        FiBuEingrenzung.SetBackColor(TabEingrenzung.BackColor, Color.White)

        ' The list alternates value;display, as the sort direction list shows with
        ' "ASC;aufsteigend" and SelectedValue "ASC". Value 1 therefore preselects RechnungDatum.
        ' btnExport later sorts by the displayed text, not the value.
        cmbSortiertNach.DataSource = ComboBoxWert.GetComboBoxDataTable("1;RechnungDatum;10;ZahlDatum;2;RechNr;3;ProjektNr;4;" & strUebergabeKreditor & ";8;Kurzname;9;Name1;5;Konto;6;GegenKonto;7;Kostenstelle;" & strStartHinzufügenKredi)
        cmbSortiertNach.DisplayMember = "Display"
        cmbSortiertNach.ValueMember = "Value"
        cmbSortiertNach.SelectedValue = 1
        cmbSortierrichtung.DataSource = ComboBoxWert.GetComboBoxDataTable("ASC;aufsteigend;DESC;absteigend")
        cmbSortierrichtung.DisplayMember = "Display"
        cmbSortierrichtung.ValueMember = "Value"
        cmbSortierrichtung.SelectedValue = "ASC"
    End Sub

#End Region

#Region "FormAuswahl"
    ''' <summary>
    ''' GridNeuLaden True also rebinds and formats the grid; False only replaces the data behind bs
    ''' with a fresh query.
    ''' </summary>
    Private Sub ShowData(GridNeuLaden As Boolean)
        Dim SubEingrenzung As FiBuEingrenzung
        Dim Filter As FiBuExportFilter

        SubEingrenzung = TryCast(FormHolderEingrenzung.SubForm, FiBuEingrenzung)
        Filter = SubEingrenzung.GetFilter
        Filter.Modul = m_Modul

        ' In GoBD mode an empty filter becomes the address range 0 to 0 instead of leaving the
        ' range open.
        If m_FensterModus = FiBuExportFensterModus.GoBDFestschreiben Then
            'Flag wird hier ausgelassen, wenn keine Felder ausgefüllt wurden, ist es gleichbedeutend 0 bis 0
            If Filter.FelderAusgefüllt = False Then
                Filter.VonAdrNummer = 0
                Filter.BisAdrNummer = 0
            End If
        End If

        ' Each call runs a new query and replaces SqlRe, so unsaved check marks in the previous
        ' result are discarded.
        SqlRe = FiBuConnect.GetFiBu_ExportEingrenzung(Filter)
        bs.DataSource = SqlRe.DataTable

        If GridNeuLaden Then
            bNavAuswahl.BindingSource = bs
            grdAuswahl.DataSource = bs
            grdAuswahl.EvrovanDGVColsNotInvisible = {"ID"}
            grdAuswahl.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
            grdAuswahl.SetColumnFormat("BuchDatum", EvrovanDataGridViewColumnFormat.Datum)
            grdAuswahl.SetColumnFormat("Auswahl", EvrovanDataGridViewColumnFormat.AuswahlFeld)
            'Spalte Immer Rechts bündig 
            grdAuswahl.Columns("UST").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Everything is made read-only first, then the Auswahl column is reopened; reversing
            ' these two steps would lock the checkbox too.
            grdAuswahl.SetColumnsReadOnly()

            grdAuswahl.Columns("Auswahl").ReadOnly = False
        End If
    End Sub

    Private Sub tabCtl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabCtl.SelectedIndexChanged
        Dim Selected As TabPage
        Selected = tabCtl.SelectedTab

        ' Data is loaded only when the detail tab is opened, not on every tab change.
        If Selected.Equals(TabDetailAuswahl) Then
            ShowData(True)
        End If
    End Sub

    Private Sub grdAuswahl_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown
        'Selektieren bei rechtsklick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Negative row indexes (header clicks) neither select a row nor open the popup.
            If e.RowIndex >= 0 Then
                grdAuswahl.SelectRow(e.RowIndex)
                ShowPopUp()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The display form follows the grid selection only while one is already open and visible;
    ''' otherwise nothing opens.
    ''' </summary>
    Private Sub grdAuswahl_SelectionChanged(sender As Object, e As EventArgs) Handles grdAuswahl.SelectionChanged
        If _CurrentAnzeigeDebiForm IsNot Nothing AndAlso _CurrentAnzeigeDebiForm.IsVisible Then
            SelektiertenDatensatzAnzeigen()
        ElseIf _CurrentAnzeigeKrediForm IsNot Nothing AndAlso _CurrentAnzeigeKrediForm.IsVisible Then
            SelektiertenDatensatzAnzeigen()
        End If
    End Sub
#End Region

#Region "FiBuExport"
    Private Sub AuswahlSpeichern()
        ' On the filter tab the grid may still hold an older result, so it is requeried with the
        ' current filter before saving, without reformatting.
        If tabCtl.SelectedTab.Equals(TabEingrenzung) Then
            ShowData(False)
        End If

        ' EndEdit on grid and binding source pushes a checkbox that is still being edited into the
        ' row before SaveChanges writes it.
        grdAuswahl.EndEdit()
        bs.EndEdit()
        SqlRe.DataTable = bs.DataSource
        SqlRe.SaveChanges()
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Try
            Cursor = Cursors.WaitCursor
            AuswahlSpeichern()

            Dim Result As Boolean
            ' In test mode nothing is exported, and Result stays False.
            If App.IsTest Then
                MsgBox("Geht nur über Access!!")
            Else
                ' If the Access check refuses, the button is disabled; nothing in this class
                ' enables it again.
                If App.AccessApplication.Run("FiBuFreigeschalten") = False Then
                    btnExport.Enabled = False
                    Return
                End If


                Dim SortFilter As String
                'sortieren
                If cmbSortiertNach.Text = "KdNr" OrElse cmbSortiertNach.Text = "LiefNr" Then
                    SortFilter = "Kundennummer"
                ElseIf cmbSortiertNach.Text = "ZahlDatum" Then
                    SortFilter = "LetztZahlDatum"
                Else
                    'la_rg, BuchDatum, RechnungDatum, RechNr u.s.w
                    SortFilter = cmbSortiertNach.Text
                End If
                SortFilter = SortFilter & (" " & cmbSortierrichtung.SelectedValue)

                Result = App.AccessApplication.Run("Fibu_AuswahlExportieren", FiBuConnect.SqlConnector.GetSqlComputerId, m_Modul, SortFilter)
                ' Focus returns to this form after the Access routine has run.
                Me.Activate()
                If Result Then
                    ' Marking rows as booked is optional after a successful export; declining
                    ' leaves their status unchanged.
                    If EvrovanMsgBox.Show("FiBuExport erfolgreich!" & vbNewLine & "Ausgewählte Buchungen auf Status", EvrovanMsgBoxStyle.ButtonYesNo, "Gebucht setzen", "Nicht gebucht", "FiBuExport", "GebuchtSetzen") = EvrovanMsgBoxResult.EvrovanYes Then
                        FiBuConnect.FiBuExportStatusSetzen(m_Modul, FiBuConnect.ExportStatus.Gebucht)
                    End If

                    ' Only debtors are offered the GoBD lock after export.
                    If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then
                        'FiBuExportWie ausgewählt, werden Rechnungen markiert,
                        'mit dem festschreiben
                        If EvrovanMsgBox.Show("Möchten Sie die ausgewählten Debitoren nach GoBD festschreiben?", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation, "Festschreiben", "Nicht festschreiben", "FiBuExport", "GoBDFestschFiBu") = EvrovanMsgBoxResult.EvrovanYes Then
                            FiBuConnect.FiBuExportDebitorenGoBDGesperrtSetzen()
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any failure, including one from the Access calls, is reported here, and Finally
            ' restores the cursor.
            EvrovanErrorBox.Show("FiBuExportEingrenzung", "btnExport_click", ex.Message)
        Finally
            Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Sets the saved selection back to not booked; the grid is reloaded only if the detail tab is
    ''' showing.
    ''' </summary>
    Private Sub btnStatusZurück_Click(sender As Object, e As EventArgs) Handles btnStatusZurück.Click
        Cursor = Cursors.WaitCursor
        AuswahlSpeichern()

        If FiBuConnect.FiBuExportStatusSetzen(m_Modul, FiBuConnect.ExportStatus.NichtGebucht) Then
            MsgBox("Sätze erfolgreich zurückgesetzt!", MsgBoxStyle.Information, "Quatero")
            Dim Selected As TabPage
            Selected = tabCtl.SelectedTab

            If Selected.Equals(TabDetailAuswahl) Then
                ShowData(True)
            End If

        End If

        Cursor = Cursors.Default
    End Sub

    Private Sub btnGoBDFestschreiben_Click(sender As Object, e As EventArgs) Handles btnGoBDFestschreiben.Click
        AuswahlSpeichern()
        Dim Anz As Integer
        ' The count is taken from the result just saved, so with no matching rows nothing is
        ' locked.
        Anz = CType(bs.DataSource, DataTable).Rows.Count
        If Anz <= 0 Then
            MsgBox("Keine Datensätze in der Eingrenzung gefunden!", MsgBoxStyle.Information, "Quatero Hinweis")
            Exit Sub
        End If

        ' The prompt always speaks of debtors, whatever m_Modul is.
        If EvrovanMsgBox.Show("Möchten Sie die ausgewählten Debitoren nach GoBD festschreiben?", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureExclamation, "Festschreiben", "Nicht festschreiben", "FiBuExport", "GoBDFestschreiben") = EvrovanMsgBoxResult.EvrovanYes Then
            Cursor = Cursors.WaitCursor
            If FiBuConnect.FiBuExportDebitorenGoBDGesperrtSetzen() Then
                MsgBox("Die ausgewählten Debitoren wurden erfolgreich nach GoBD festgeschrieben!", MsgBoxStyle.Information, "Quatero")
                Dim Selected As TabPage
                Selected = tabCtl.SelectedTab

                If Selected.Equals(TabDetailAuswahl) Then
                    ShowData(True)
                End If
            End If
            ' The cursor is reset inside the Yes branch, where it was also set.
            Cursor = Cursors.Default
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A module other than the two handled here opens no options.
    ''' </summary>
    Private Sub btnEinstellungen_Click(sender As Object, e As EventArgs) Handles btnEinstellungen.Click
        If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then
            ProgramOptionsAufruf.OpenProgramOptions("Debitoren")
        ElseIf m_Modul = FiBuExportFilter.ModulOption.Kreditoren Then
            ProgramOptionsAufruf.OpenProgramOptions("Kreditoren")
        End If
    End Sub

    ''' <summary>
    ''' Every module except Debitoren gets the creditor key.
    ''' </summary>
    Private Function GetEvrovanGrdAuswahlRegKey() As String
        If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then
            Return "FiBuDebi_ExportGrdAuswahl"
        Else
            Return "FiBuKredi_ExportGrdAuswahl"
        End If
    End Function

    ''' <summary>
    ''' Values other than these two leave the reset button as it is.
    ''' </summary>
    Private Sub FiBuEingrenzung_FiBuStatusGeändert(newValue As FiBuExportFilter.FiBuExportiertOption)
        If newValue = FiBuExportFilter.FiBuExportiertOption.AlleExportierte Then
            btnStatusZurück.Enabled = True
        ElseIf newValue = FiBuExportFilter.FiBuExportiertOption.AlleNichtExportierte Then
            btnStatusZurück.Enabled = False
        End If
    End Sub

#Region "PopUp"
    Private Sub ShowPopUp()
        Dim PopUp As New PopUp(grdAuswahl)

        PopUp.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
        PopUp.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click)
        ' The display entry needs a selected row for its invoice number; the select and deselect
        ' entries are always offered.
        If grdAuswahl.SelectedRows.Count > 0 Then
            PopUp.AddItemSeperator()
            If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then
                PopUp.AddItem("Debitor " & grdAuswahl.SelectedRows.Item(0).Cells("RechNr").Value & " anzeigen", "Debitor", AddressOf popUp_RechnungAnzeigen_Click)

            Else
                PopUp.AddItem("Kreditor " & grdAuswahl.SelectedRows.Item(0).Cells("RechNr").Value & " anzeigen", "Kreditor", AddressOf popUp_RechnungAnzeigen_Click)
            End If
        End If

        'erst zum Schluß PopUp anzeigen, bei AddItem wird sonst das gesamte PopUp angezeigt
        PopUp.Show()
    End Sub

    ''' <summary>
    ''' Works on the first selected row only. NZ turns a missing RechNr into a plain value before it
    ''' is passed on.
    ''' </summary>
    Private Sub SelektiertenDatensatzAnzeigen()
        If grdAuswahl.SelectedRows.Count > 0 Then
            Dim RechNr As String, AdrNummer_Int As Integer
            RechNr = UtilString.NZ(grdAuswahl.SelectedRows.Item(0).Cells("RechNr").Value)
            If m_Modul = FiBuExportFilter.ModulOption.Debitoren Then
                If _CurrentAnzeigeDebiForm Is Nothing OrElse _CurrentAnzeigeDebiForm.IsVisible = False Then
                    _CurrentAnzeigeDebiForm = FiBuConnect.DebitorenNeuÖffnen(RechNr)
                Else
                    _CurrentAnzeigeDebiForm.ShowDebitor(RechNr)
                End If

            ElseIf m_Modul = FiBuExportFilter.ModulOption.Kreditoren Then
                ' Creditors also need an address number. A null or non-positive value stops here
                ' with a warning and opens no form.
                AdrNummer_Int = UtilInt.NZ(grdAuswahl.SelectedRows.Item(0).Cells("AdrNummer").Value)
                If AdrNummer_Int > 0 Then
                    If _CurrentAnzeigeKrediForm Is Nothing OrElse _CurrentAnzeigeKrediForm.IsVisible = False Then
                        _CurrentAnzeigeKrediForm = FiBuConnect.KreditorenNeuÖffnen(RechNr, AdrNummer_Int)
                    Else
                        _CurrentAnzeigeKrediForm.ShowKreditor(RechNr, AdrNummer_Int)
                    End If
                Else
                    MsgBox("Keine gültige Adressnummer für den gewählten Kreditor!", MsgBoxStyle.Exclamation)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both handlers hand the whole grid to UtilControls together with the target state of the
    ''' selection mark.
    ''' </summary>
    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, True)
    End Sub

    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, False)
    End Sub

    ''' <summary>
    ''' The popup entry uses the same path as the selection-follow in grdAuswahl_SelectionChanged,
    ''' reusing a visible form.
    ''' </summary>
    Protected Sub popUp_RechnungAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        SelektiertenDatensatzAnzeigen()
    End Sub

#End Region

End Class
