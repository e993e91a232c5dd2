''' <summary>
''' Preview pane of the batch window. Its Eingrenzung tab hosts an AdrStapelEingrenzung filter form,
''' and switching to the detail tab turns that filter, plus any extended filter, into a query whose
''' rows fill grdAuswahl with an editable Auswahl column. Queries run only when the filter form's
''' EingabenGeändert or this form's own blnEingabenGeändert is set, and both flags are cleared
''' before the query. The result SqlRe is kept so AuswahlSpeichern can write the ticked rows back.
''' Right-click offers marking or unmarking all rows, which queries again, and opening the picked
''' address in an AdrMain window that then follows the grid selection.
''' </summary>
Public Class AdrStapelEingrVorschau

    ''' <summary>
    ''' Option this pane shows. SetAnsicht replaces it, and it is read for the group, the preset
    ''' address and the parent window.
    ''' </summary>
    Private m_AdrStapelOption As AdrStapelOption
    ''' <summary>
    ''' Extended filter from the AdrErweitertEingrenzung dialog. Nothing means none; ShowData
    ''' attaches it to every query it builds.
    ''' </summary>
    Private m_ErweitertFilter As Quatero.Adressen.Allgemein.AdrEingrenzFilterErweitert = Nothing
    ''' <summary>
    ''' Address window opened from the popup. It is kept so that later selections reuse it while it
    ''' stays visible.
    ''' </summary>
    Private m_CurrentAnzeigeAdressForm As AdrMain
    ''' <summary>
    ''' Result of the last query. Its DataTable feeds bs, and SaveChanges writes the Auswahl edits
    ''' back through it.
    ''' </summary>
    Private SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Set by the extended-filter buttons and the mark/unmark items, which the filter form's own
    ''' flag cannot see. ShowData queries again when either flag is set.
    ''' </summary>
    Private blnEingabenGeändert As Boolean = False

    Public Sub New(nAdrStapelOption As AdrStapelOption)
        MyBase.New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.SetAnsicht(nAdrStapelOption)
    End Sub

    ''' <summary>
    ''' Called by the constructor and again when the window hands over a changed option. The filter
    ''' form is kept, so the user's inputs survive, while the sort combos are reset.
    ''' </summary>
    Public Sub SetAnsicht(nAdrStapelOption As AdrStapelOption)
        m_AdrStapelOption = nAdrStapelOption
        LoadFormular()
    End Sub

    Private Sub LoadFormular()
        ' Going back to the filter tab means the next switch to the detail tab raises
        ' SelectedIndexChanged and reloads the grid under the new option.
        If Me.tabCtl.SelectedTab.Equals(Me.TabDetailAuswahl) Then
            Me.tabCtl.SelectedTab = Me.TabEingrenzung
        End If
        If Me.FormHolderEingrenzung.SubForm Is Nothing Then
            ' The filter form is built with the group of the first option only; later options do
            ' not rebuild it.
            Dim nForm As New AdrStapelEingrenzung(m_AdrStapelOption.Gruppe)
            nForm.EvrovanFormAutoBackColorEnabled = False
            nForm.SetBackColor(Me.TabEingrenzung.BackColor, Color.White)
            Me.FormHolderEingrenzung.SubForm = nForm
        End If
        LoadFeldCombo(Me.cmbSortiertNach)
        ' The sort choices are reset to Nummer ascending on every call; GetDruckSortierung reads
        ' them.
        Me.cmbSortiertNach.SelectedValue = "Nummer"
        Me.cmbSortierrichtung.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("ASC;aufsteigend;DESC;absteigend")
        Me.cmbSortierrichtung.DisplayMember = "Display"
        Me.cmbSortierrichtung.ValueMember = "Value"
        Me.cmbSortierrichtung.SelectedValue = "ASC"

        If Not m_AdrStapelOption Is Nothing Then
            ' With a preset address, both number bounds get its number, which narrows the preview
            ' to that one address. Setting Text also raises the filter form's TextChanged handler,
            ' which marks its inputs as changed.
            If Not m_AdrStapelOption.Adr Is Nothing Then
                Dim stapelEingrenzung As AdrStapelEingrenzung = TryCast(CType(Me.FormHolderEingrenzung.SubForm, Object), AdrStapelEingrenzung) 'als Object muss sein !!!! sonst wird TryCast in der IDE als Fehler gekennzeichnet
                If Not stapelEingrenzung Is Nothing Then
                    stapelEingrenzung.cmbNummerVon.Text = m_AdrStapelOption.Adr.Nummer
                    stapelEingrenzung.cmbNummerBis.Text = m_AdrStapelOption.Adr.Nummer
                End If
            End If
        End If
    End Sub

    Private Sub LoadFeldCombo(cmb As ComboBox)
        ' Lists the columns of AdrAuswahlView except Gruppe with UserDefNummer -1, then one entry
        ' named 'Userdef' plus the number for each user-defined field. Ordering by UserDefNummer
        ' keeps the view columns first, then Userdef1, Userdef2 and so on in number order.
        cmb.DataSource = Quatero.Adressen.Allgemein.AdrConnect.SqlConnector.GetData("SELECT COLUMN_NAME As Feldname, -1 As UserDefNummer FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME='AdrAuswahlView' AND COLUMN_NAME<>'Gruppe' UNION ALL " & _
                                                                                    " SELECT DISTINCT 'Userdef' + CONVERT(nvarchar(3), Nummer) As Feldname, Nummer As UserDefNummer FROM AdressenUserdefBezeichnung ORDER BY UserDefNummer")
        cmb.DisplayMember = "Feldname"
        cmb.ValueMember = "Feldname"
        cmb.DropDownHeight = 250
    End Sub

    Private Sub btnErweitert_Click(sender As Object, e As EventArgs) Handles btnErweitert.Click
        ' The dialog opens with the current extended filter. Only OK replaces it, shows the delete
        ' button and flags a new query; any other result leaves everything as it was.
        Dim frmErw As New Quatero.Adressen.Allgemein.AdrErweitertEingrenzung(m_AdrStapelOption.Gruppe, m_ErweitertFilter)
        frmErw.ButtonFunktionText = "&OK"
        frmErw.ShowDialog()
        If frmErw.DialogResult = Windows.Forms.DialogResult.OK Then
            m_ErweitertFilter = frmErw.ErweitertFilter
            btnDeleteFilter.Visible = True
            blnEingabenGeändert = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing flags a new query, so the grid drops the extended filter on the next load.
    ''' </summary>
    Private Sub btnDeleteFilter_Click(sender As Object, e As EventArgs) Handles btnDeleteFilter.Click
        m_ErweitertFilter = Nothing
        btnDeleteFilter.Visible = False
        blnEingabenGeändert = True
    End Sub

    Private Sub tabCtl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabCtl.SelectedIndexChanged
        ' Only entering the detail tab loads the data, always with the full grid setup.
        If Me.tabCtl.SelectedTab.Equals(Me.TabDetailAuswahl) Then
            ShowData(True)
        End If
    End Sub

    ''' <summary>
    ''' GridViewLaden False fetches into bs without rebinding or formatting the grid, as
    ''' AuswahlSpeichern needs. AuswahlNichtVorbesetzen goes to DatenSucheStapel unchanged.
    ''' </summary>
    Public Sub ShowData(GridViewLaden As Boolean, Optional AuswahlNichtVorbesetzen As Boolean = False)

        Try
            ' If the holder's form is not an AdrStapelEingrenzung, the exception lands in the
            ' outer Catch and is shown in the error box.
            Dim form As AdrStapelEingrenzung = Me.FormHolderEingrenzung.SubForm
            ' Without a flagged change nothing is queried, so repeated tab switches keep the grid
            ' and any unsaved ticks.
            If form.EingabenGeändert Or blnEingabenGeändert Then
                Try
                    Me.tabCtl.Cursor = Cursors.WaitCursor

                    Dim nFilter As AdrEingrFilter = form.GetFilter

                    'Erweiterter Filter
                    nFilter.ErweitertFilter = m_ErweitertFilter

                    form.EingabenGeändert = False
                    blnEingabenGeändert = False

                    SqlRe = AdrConnect.DatenSucheStapel(nFilter, AuswahlNichtVorbesetzen)
                    bs.DataSource = SqlRe.DataTable

                    If GridViewLaden = True Then
                        bNavAuswahl.BindingSource = bs
                        grdAuswahl.DataSource = bs
                        ' ID and Gruppe stay in the data but are hidden, and both are also listed
                        ' in EvrovanDGVColsNotInvisible.
                        grdAuswahl.Columns("ID").Visible = False
                        grdAuswahl.Columns("Gruppe").Visible = False
                        grdAuswahl.EvrovanDGVColsNotInvisible = {"ID", "Gruppe"}

                        grdAuswahl.Columns("AnzahlDebitoren").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                        'Zahlen formatieren
                        grdAuswahl.SetColumnFormat("MwStSatz", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                        grdAuswahl.SetColumnFormat("Regie Skontosatz", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                        grdAuswahl.SetColumnFormat("Projekt Skontosatz", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                        grdAuswahl.SetColumnFormat("Rabatt", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                        grdAuswahl.SetColumnFormat("Umsatz", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
                        grdAuswahl.SetColumnFormat("AnlageDatum", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
                        grdAuswahl.SetColumnFormat("UserDef11", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
                        grdAuswahl.SetColumnFormat("UserDef12", Quatero.Controls.EvrovanDataGridViewColumnFormat.Datum)
                        grdAuswahl.SetColumnFormat("Auswahl", Quatero.Controls.EvrovanDataGridViewColumnFormat.AuswahlFeld)

                        ' All columns become read-only except Auswahl, so ticking Auswahl is the
                        ' only change the user can make for AuswahlSpeichern to save.
                        grdAuswahl.SetColumnsReadOnly()
                        grdAuswahl.Columns("Auswahl").ReadOnly = False

                        grdAuswahl.EvrovanDGVEditColumns = {"Auswahl"}
                        grdAuswahlFooter.SetFooterColumnBetragFormat("SumUmsatzNetto")
                        grdAuswahlFooter.Refresh()
                    End If

                    Me.tabCtl.Cursor = Cursors.Default
                Catch ex As Exception
                    Me.tabCtl.Cursor = Cursors.Default
                    Quatero.Basis.Forms.EvrovanErrorBox.Show("AdrStapelEingrVorschau", "ShowData", ex.Message & vbNewLine & ex.StackTrace)
                End Try
            End If
        Catch ex As Exception
            Me.tabCtl.Cursor = Cursors.Default
            Quatero.Basis.Forms.EvrovanErrorBox.Show("AdrStapelEingrVorschau", "ShowData", ex.Message & vbNewLine & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Saving from the filter tab first runs ShowData(False), so a changed filter is queried into
    ''' bs before saving. EndEdit on the grid and then on the binding source commits a pending
    ''' checkbox edit before SaveChanges writes SqlRe's table.
    ''' </summary>
    Public Sub AuswahlSpeichern()
        'Falls in der Vorschau aufgerufen
        If Me.tabCtl.SelectedTab.Equals(Me.TabEingrenzung) Then
            ShowData(False)
        End If
        grdAuswahl.EndEdit()
        bs.EndEdit()
        SqlRe.DataTable = bs.DataSource
        SqlRe.SaveChanges()
    End Sub

    Private Sub grdAuswahl_BelletraColumnsMenuClosed(sender As Object, e As EventArgs) Handles grdAuswahl.EvrovanColumnsMenuClosed
        ' After the column menu closes, the pane repaints. When hosted by AdrStapel it also asks
        ' the window to redraw the function form; FormStapelParent is Nothing otherwise.
        Me.Refresh()
        If Not m_AdrStapelOption.FormStapelParent Is Nothing Then
            m_AdrStapelOption.FormStapelParent.RefreshFormSpeziell()
        End If
    End Sub

    Private Sub grdAuswahl_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdAuswahl.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' RowIndex -1 is the header row. Only data rows get selected, so the popup's show
            ' entry names the right-clicked row.
            If Not e.RowIndex < 0 Then
                grdAuswahl.SelectRow(e.RowIndex)
                ShowPopUp()
            End If
        End If
    End Sub

    Private Sub grdAuswahl_SelectionChanged(sender As Object, e As EventArgs) Handles grdAuswahl.SelectionChanged
        ' The address window follows the selection only while it is open. Once it is closed,
        ' selection changes do nothing until the popup opens a new one.
        If Not m_CurrentAnzeigeAdressForm Is Nothing AndAlso m_CurrentAnzeigeAdressForm.Visible = True Then
            SelektierteAdresseAnzeigen()
        End If
    End Sub

    Private Sub ShowPopUp()
        Dim popUp As New Quatero.Basis.Forms.PopUp(grdAuswahl)
        popUp.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
        popUp.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click)
        ' The show entry is added only for the Kunde and Personal groups, labelled with the first
        ' selected row's number. Other groups get only the two marking items.
        If grdAuswahl.SelectedRows.Count > 0 Then
            popUp.AddItemSeperator()
            If m_AdrStapelOption.Gruppe = AdrGruppe.Kunde Then
                popUp.AddItem("Adresse " & grdAuswahl.SelectedRows(0).Cells("Nummer").Value & " anzeigen", "Adressen", AddressOf popUp_AdresseAnzeigen_Click)
            ElseIf m_AdrStapelOption.Gruppe = AdrGruppe.Personal Then
                popUp.AddItem("Personal " & grdAuswahl.SelectedRows(0).Cells("Nummer").Value & " anzeigen", "Personal", AddressOf popUp_AdresseAnzeigen_Click)
            End If
        End If
        popUp.Show()
    End Sub

    Private Sub SelektierteAdresseAnzeigen()
        If grdAuswahl.SelectedRows.Count > 0 Then
            Dim nummer As Integer = Quatero.Basis.Datentypen.UtilInt.NZ(grdAuswahl.SelectedRows(0).Cells("Nummer").Value)
            ' A visible window is reused. A closed or never-opened one is replaced through
            ' AdressenNeuÖffnen and remembered.
            If m_CurrentAnzeigeAdressForm Is Nothing OrElse m_CurrentAnzeigeAdressForm.Visible = False Then
                m_CurrentAnzeigeAdressForm = AdrConnect.AdressenNeuÖffnen(m_AdrStapelOption.Gruppe, nummer)
            Else
                m_CurrentAnzeigeAdressForm.ShowAdresse(New Adresse(nummer, m_AdrStapelOption.Gruppe))
            End If
        End If
    End Sub

    Public Function GetDruckSortierung() As AdrDrucken.DruckSortierung
        Dim michDruck As New AdrDrucken.DruckSortierung
        michDruck.SortFeldName = Quatero.Basis.Datentypen.UtilString.NZ(cmbSortiertNach.SelectedValue)
        ' Anything other than "ASC", including no selection, gives DESC.
        If Quatero.Basis.Datentypen.UtilString.NZ(cmbSortierrichtung.SelectedValue) = "ASC" Then
            michDruck.SortRichtung = AdrDrucken.DruckSortierung.SortRichtungOption.ASC
        Else
            michDruck.SortRichtung = AdrDrucken.DruckSortierung.SortRichtungOption.DESC
        End If
        Return michDruck
    End Function

    ''' <summary>
    ''' The setter only stores the option; unlike SetAnsicht, it does not reload the pane.
    ''' </summary>
    Public Property AdrStapelOption() As AdrStapelOption
        Get
            Return m_AdrStapelOption
        End Get
        Set(ByVal value As AdrStapelOption)
            m_AdrStapelOption = value
        End Set
    End Property

    'Alle in der aktuellen Ansicht wählen/abwählen
    Protected Sub popUp_AlleAuswählen_Click(sender As Object, e As EventArgs)
        Cursor = Cursors.WaitCursor
        SetDatenAuswahl(grdAuswahl, True)
        Cursor = Cursors.Default
    End Sub
    Protected Sub popUp_AlleAbwählen_Click(sender As Object, e As EventArgs)
        Cursor = Cursors.WaitCursor
        SetDatenAuswahl(grdAuswahl, False)
        Cursor = Cursors.Default
    End Sub

    Protected Sub popUp_AdresseAnzeigen_Click(sender As Object, e As EventArgs)
        SelektierteAdresseAnzeigen()
    End Sub

    ''' <summary>
    ''' Marking queries again instead of ticking cells. The flag forces ShowData to run, and Not
    ''' Auswahl becomes AuswahlNichtVorbesetzen, so "alle Markieren" passes False and "alle
    ''' Abwählen" passes True. Unsaved ticks are replaced by the new result, and the ByRef parameter
    ''' shadows the field of the same name.
    ''' </summary>
    Private Sub SetDatenAuswahl(ByRef grdAuswahl As DataGridView, Auswahl As Boolean)
        grdAuswahl.EndEdit()
        blnEingabenGeändert = True
        ShowData(True, Not Auswahl)
    End Sub

End Class
