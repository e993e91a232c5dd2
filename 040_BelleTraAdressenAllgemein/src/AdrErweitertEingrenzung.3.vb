' Drives the extended address filter dialog: it turns a stored AdrEingrenzFilterErweitert into the
' state of up to six filter rows, two sort criteria, turnover limits and up to four interest rows,
' and turns those controls back into a new filter object when the user confirms. Row controls are
' looked up by name, with the row number as the last character, so one set of helpers serves every
' row. After each committed selection change, the refresh routines walk the rows so that a row
' opens only when the row before it is filled in, and field-dependent helpers pick which
' comparison inputs are shown. FilterToControls has to end with those refresh calls, because
' setting values in code raises no SelectionChangeCommitted.
Imports BelleTra.Adressen.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports BelleTra.Adressen.Adr.I
Imports BelleTra.Adressen.Adr
Imports BelleTra.Adressen.Adr.Concrete

Partial Public Class AdrErweitertEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Fills an interest combo for the current address group and puts a '-' row with an empty
    ''' caption first; ControlsToFilter and GetInteresseZuZeile read the value '-' as "no interest
    ''' chosen".
    ''' </summary>
    Private Sub LoadInteressenCombo(cmb As ComboBox)
        cmb.DataSource = AdrConnect.SqlConnector.GetData("SELECT '-' As InteressenID, '' As Bezeichnung UNION ALL SELECT InteressenID, Bezeichnung FROM AdressenInteressenBezeichnungen WHERE AdrGruppe=" & CInt(m_AdrGrp) & " ORDER BY InteressenID", False)
        cmb.DisplayMember = "Bezeichnung"
        cmb.ValueMember = "InteressenID"
    End Sub

    ''' <summary>
    ''' Switches between the from/to field group and the standard comparison group through the base
    ''' form, so exactly one of the two is visible.
    ''' </summary>
    Private Sub SetFilterVonBisTextboxenVisible(nVisible As Boolean)
        MyBase.FelderEinAusBlenden("VergleichVonBis", nVisible)
        MyBase.FelderEinAusBlenden("VergleichStandard", Not nVisible)
    End Sub
#Region "Filter"
    ''' <summary>
    ''' Applies the row chain in three steps: a link combo enables the field combo of its row, a
    ''' field with text enables its comparison inputs, and comparison combo n passes its enabled
    ''' state to link combo n+1. Only comparisons 1 to 5 are passed, because row 6 has no following
    ''' link combo.
    ''' </summary>
    Private Sub RefreshFilterFelderEnabledStatus()
        SetFeldControlsEnableStatus(cmbVerknüpf2)
        SetFeldControlsEnableStatus(cmbVerknüpf3)
        SetFeldControlsEnableStatus(cmbVerknüpf4)
        SetFeldControlsEnableStatus(cmbVerknüpf5)
        SetFeldControlsEnableStatus(cmbVerknüpf6)
        SetVergleichControlsEnableStatus(cmbFeld1)
        SetVergleichControlsEnableStatus(cmbFeld2)
        SetVergleichControlsEnableStatus(cmbFeld3)
        SetVergleichControlsEnableStatus(cmbFeld4)
        SetVergleichControlsEnableStatus(cmbFeld5)
        SetVergleichControlsEnableStatus(cmbFeld6)

        SetVerknüpfControlsEnableStatus(cmbVergleich1)
        SetVerknüpfControlsEnableStatus(cmbVergleich2)
        SetVerknüpfControlsEnableStatus(cmbVergleich3)
        SetVerknüpfControlsEnableStatus(cmbVergleich4)
        SetVerknüpfControlsEnableStatus(cmbVergleich5)
        ' The field step in the first pass reads link states from before the comparison step
        ' updated them, so the sequence runs a second time to apply the new states.
        SetFeldControlsEnableStatus(cmbVerknüpf2)
        SetFeldControlsEnableStatus(cmbVerknüpf3)
        SetFeldControlsEnableStatus(cmbVerknüpf4)
        SetFeldControlsEnableStatus(cmbVerknüpf5)
        SetFeldControlsEnableStatus(cmbVerknüpf6)
        SetVergleichControlsEnableStatus(cmbFeld1)
        SetVergleichControlsEnableStatus(cmbFeld2)
        SetVergleichControlsEnableStatus(cmbFeld3)
        SetVergleichControlsEnableStatus(cmbFeld4)
        SetVergleichControlsEnableStatus(cmbFeld5)
        SetVergleichControlsEnableStatus(cmbFeld6)

        SetVerknüpfControlsEnableStatus(cmbVergleich1)
        SetVerknüpfControlsEnableStatus(cmbVergleich2)
        SetVerknüpfControlsEnableStatus(cmbVergleich3)
        SetVerknüpfControlsEnableStatus(cmbVergleich4)
        SetVerknüpfControlsEnableStatus(cmbVergleich5)

        ' Runs last so that checkbox-type fields can hide the comparison inputs shown by the steps
        ' above.
        SetMarkiertControlsVisibleStatus(cmbFeld1)
        SetMarkiertControlsVisibleStatus(cmbFeld2)
        SetMarkiertControlsVisibleStatus(cmbFeld3)
        SetMarkiertControlsVisibleStatus(cmbFeld4)
        SetMarkiertControlsVisibleStatus(cmbFeld5)
        SetMarkiertControlsVisibleStatus(cmbFeld6)
    End Sub
    ''' <summary>
    ''' Enables the field combo of the same row only if this link combo is enabled and has a value
    ''' that UtilInt.NZ does not turn into -1.
    ''' </summary>
    Private Sub SetFeldControlsEnableStatus(cmb As ComboBox)
        Dim zeileNr As Integer
        ' The row number is the last character of the control name, e.g. cmbVerknüpf4 gives 4;
        ' this works only for rows 1 to 9.
        zeileNr = UtilString.Right(cmb.Name, 1)
        If cmb.Enabled = False OrElse UtilInt.NZ(cmb.SelectedValue, -1) = -1 Then
            TabFiltern.Controls("cmbFeld" & zeileNr).Enabled = False


        Else
            TabFiltern.Controls("cmbFeld" & zeileNr).Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Passes the enabled state of a comparison combo to the link combo of the next row, e.g.
    ''' cmbVergleich2 sets cmbVerknüpf3.
    ''' </summary>
    Private Sub SetVerknüpfControlsEnableStatus(cmb As ComboBox)
        Dim zeileNr As Integer
        zeileNr = UtilString.Right(cmb.Name, 1)

        TabFiltern.Controls("cmbVerknüpf" & (zeileNr + 1)).Enabled = cmb.Enabled

    End Sub
    ''' <summary>
    ''' Enables or disables all comparison inputs of a row together, based only on whether the field
    ''' combo shows any text, not on whether it is enabled itself.
    ''' </summary>
    Private Sub SetVergleichControlsEnableStatus(cmb As ComboBox)
        Dim zeilenNr As Integer
        zeilenNr = UtilString.Right(cmb.Name, 1)

        Dim nEnable = False
        If UtilString.IsStringLeer(cmb.Text) Then
            nEnable = False

        Else
            nEnable = True
        End If
        TabFiltern.Controls("cmbVergleich" & zeilenNr).Enabled = nEnable
        TabFiltern.Controls("txtVergleichVon" & zeilenNr).Enabled = nEnable
        TabFiltern.Controls("txtVergleichBis" & zeilenNr).Enabled = nEnable
        TabFiltern.Controls("lblVergleichStrich" & zeilenNr).Enabled = nEnable
        TabFiltern.Controls("txtVergleichMit" & zeilenNr).Enabled = nEnable


    End Sub
    ''' <summary>
    ''' For the flag fields Markiert, Bankeinzug and Mahnen a checkbox replaces every comparison
    ''' input; for any other field the checkbox is hidden and the comparison combo decides which
    ''' text boxes appear.
    ''' </summary>
    Private Sub SetMarkiertControlsVisibleStatus(cmb As ComboBox)
        Dim zeilenNr As Integer = UtilString.Right(cmb.Name, 1)

        Dim nEnable = False
        Dim bVonBisVisible = False
        If cmb.Text = "Markiert" Or cmb.Text = "Bankeinzug" OrElse cmb.Text = "Mahnen" Then
            TabFiltern.Controls("chkMarkiert" & zeilenNr).Visible = True
            TabFiltern.Controls("txtVergleichMit" & zeilenNr).Visible = nEnable
            TabFiltern.Controls("txtVergleichVon" & zeilenNr).Visible = bVonBisVisible
            TabFiltern.Controls("txtVergleichBis" & zeilenNr).Visible = bVonBisVisible
            TabFiltern.Controls("lblVergleichStrich" & zeilenNr).Visible = bVonBisVisible
            nEnable = False
        Else

            TabFiltern.Controls("chkMarkiert" & zeilenNr).Visible = False
            ' Lets the current comparison choice restore the right text boxes that a flag field
            ' may have hidden before.
            SetSpezVonBisComboVisible(DirectCast(TabFiltern.Controls("cmbVergleich" & zeilenNr), ComboBox))
            nEnable = True
        End If


        TabFiltern.Controls("cmbVergleich" & zeilenNr).Visible = nEnable
    End Sub
    ''' <summary>
    ''' Shared by all field, link and comparison combos, so every committed choice re-runs the whole
    ''' row chain.
    ''' </summary>
    Private Sub cmbFilter_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFeld1.SelectionChangeCommitted, cmbFeld2.SelectionChangeCommitted, cmbFeld3.SelectionChangeCommitted, cmbFeld4.SelectionChangeCommitted, cmbFeld5.SelectionChangeCommitted, cmbFeld6.SelectionChangeCommitted, cmbVerknüpf6.SelectionChangeCommitted, cmbVerknüpf5.SelectionChangeCommitted, cmbVerknüpf4.SelectionChangeCommitted, cmbVerknüpf3.SelectionChangeCommitted, cmbVerknüpf2.SelectionChangeCommitted, cmbVergleich5.SelectionChangeCommitted, cmbVergleich4.SelectionChangeCommitted, cmbVergleich3.SelectionChangeCommitted, cmbVergleich2.SelectionChangeCommitted, cmbVergleich1.SelectionChangeCommitted
        RefreshFilterFelderEnabledStatus()
    End Sub
    ''' <summary>
    ''' Handles comparison rows 1 to 6; rows 1 to 5 also raise cmbFilter_SelectionChangeCommitted
    ''' for the same event.
    ''' </summary>
    Private Sub cmbVergleich_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbVergleich1.SelectionChangeCommitted, cmbVergleich2.SelectionChangeCommitted, cmbVergleich5.SelectionChangeCommitted, cmbVergleich4.SelectionChangeCommitted, cmbVergleich3.SelectionChangeCommitted, cmbVergleich6.SelectionChangeCommitted
        SetSpezVonBisComboVisible(DirectCast(sender, ComboBox))
    End Sub

    ''' <summary>
    ''' Shows the inputs that fit the chosen comparison: from and to boxes with the dash for VonBis,
    ''' nothing for Leer or NichtLeer, and the single value box for anything else, including no
    ''' choice. A Nothing combo is ignored.
    ''' </summary>
    Private Sub SetSpezVonBisComboVisible(vergleichCombo As ComboBox)
        If vergleichCombo IsNot Nothing Then
            With vergleichCombo
                Dim nr As Integer = UtilString.Right(.Name, 1)
                Select Case .SelectedValue
                    Case AdrEingrenzFilterVergleichOption.VonBis
                        TabFiltern.Controls("txtVergleichVon" & nr).Visible = True
                        TabFiltern.Controls("txtVergleichBis" & nr).Visible = True
                        TabFiltern.Controls("lblVergleichStrich" & nr).Visible = True
                        TabFiltern.Controls("txtVergleichMit" & nr).Visible = False
                    Case AdrEingrenzFilterVergleichOption.Leer, AdrEingrenzFilterVergleichOption.NichtLeer
                        TabFiltern.Controls("txtVergleichVon" & nr).Visible = False
                        TabFiltern.Controls("txtVergleichBis" & nr).Visible = False
                        TabFiltern.Controls("lblVergleichStrich" & nr).Visible = False
                        TabFiltern.Controls("txtVergleichMit" & nr).Visible = False
                    Case Else
                        TabFiltern.Controls("txtVergleichVon" & nr).Visible = False
                        TabFiltern.Controls("txtVergleichBis" & nr).Visible = False
                        TabFiltern.Controls("lblVergleichStrich" & nr).Visible = False
                        TabFiltern.Controls("txtVergleichMit" & nr).Visible = True
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' A new group changes the fields that can be filtered and sorted, so the field and sort combos
    ''' are reloaded.
    ''' </summary>
    Private Sub cmbGruppe_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbGruppe.SelectionChangeCommitted
        LoadFilterSortierFeldCombos()
    End Sub

#End Region
#Region "Interessen"
    ''' <summary>
    ''' Each call moves a change one row down the interest chain (link n enables interest n,
    ''' interest n enables link n+1); the later passes only repeat the rows still left to settle, so
    ''' a change in row 1 reaches row 4.
    ''' </summary>
    Private Sub RefreshInteressenEnableStatus()


        SetInteressenControlEnableStatus(cmbInteresseVerknpf2)
        SetInteressenControlEnableStatus(cmbInteresseVerknpf3)
        SetInteressenControlEnableStatus(cmbInteresseVerknpf4)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse1)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse2)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse3)

        SetInteressenControlEnableStatus(cmbInteresseVerknpf2)
        SetInteressenControlEnableStatus(cmbInteresseVerknpf3)
        SetInteressenControlEnableStatus(cmbInteresseVerknpf4)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse1)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse2)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse3)


        SetInteressenControlEnableStatus(cmbInteresseVerknpf3)
        SetInteressenControlEnableStatus(cmbInteresseVerknpf4)

        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse2)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse3)


        SetInteressenControlEnableStatus(cmbInteresseVerknpf4)

        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse3)


    End Sub
    ''' <summary>
    ''' Enables interest combo n only when link combo n is enabled and has a value that UtilInt.NZ
    ''' does not turn into -1.
    ''' </summary>
    Private Sub SetInteressenControlEnableStatus(cmb As ComboBox)
        Dim zeileNr As Integer
        zeileNr = UtilString.Right(cmb.Name, 1)
        If cmb.Enabled = False OrElse UtilInt.NZ(cmb.SelectedValue, -1) = -1 Then
            grpInteressen.Controls("cmbInteresse" & zeileNr).Enabled = False
        Else
            grpInteressen.Controls("cmbInteresse" & zeileNr).Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Passes an interest combo's enabled state to the link combo of the next row, e.g.
    ''' cmbInteresse1 sets cmbInteresseVerknpf2.
    ''' </summary>
    Private Sub SetInteressenVerknüpfControlsEnableStatus(cmb As ComboBox)
        Dim zeileNr As Integer
        zeileNr = UtilString.Right(cmb.Name, 1)

        grpInteressen.Controls("cmbInteresseVerknpf" & (zeileNr + 1)).Enabled = cmb.Enabled
    End Sub
    ''' <summary>
    ''' Any committed choice in the interest rows re-runs the interest chain.
    ''' </summary>
    Private Sub cmbInteresse_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbInteresse3.SelectionChangeCommitted, cmbInteresse2.SelectionChangeCommitted, cmbInteresse1.SelectionChangeCommitted, cmbInteresseVerknpf4.SelectionChangeCommitted, cmbInteresseVerknpf3.SelectionChangeCommitted, cmbInteresseVerknpf2.SelectionChangeCommitted
        RefreshInteressenEnableStatus()
    End Sub
#End Region
    ''' <summary>
    ''' Closes with Cancel and leaves m_ErweitertFilter as it was.
    ''' </summary>
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The filter is built from the controls before the dialog closes with OK, so m_ErweitertFilter
    ''' holds the user's entries by the time the result is set.
    ''' </summary>
    Private Sub btnFunktion_Click(sender As Object, e As EventArgs) Handles btnFunktion.Click
        ControlsToFilter()
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Does nothing when no filter is set. Values are set in this order because the field and sort
    ''' combos only hold their options after the group is chosen and LoadFilterSortierFeldCombos has
    ''' run.
    ''' </summary>
    Private Sub FilterToControls()
        If m_ErweitertFilter IsNot Nothing Then
            cmbGruppe.SelectedValue = m_ErweitertFilter.FilterUnterGruppe
            chkGlobal.Checked = m_ErweitertFilter.GlobalFilter
            ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the reload
            ' that the group handler would do is called here directly.
            LoadFilterSortierFeldCombos()


            If m_ErweitertFilter.FilterFelder IsNot Nothing Then
                Dim zeile = 1
                ' The n-th stored filter field fills the controls whose names end in n, starting
                ' with row 1.
                For Each filterFeld In m_ErweitertFilter.FilterFelder
                    Dim cmbVerknüpf As ComboBox = TabFiltern.Controls("cmbVerknüpf" & zeile)
                    Dim cmbFeld As ComboBox = TabFiltern.Controls("cmbFeld" & zeile)
                    Dim cmbVergleich As ComboBox = TabFiltern.Controls("cmbVergleich" & zeile)
                    Dim txtVergleichMit As TextBox = TabFiltern.Controls("txtVergleichMit" & zeile)
                    Dim txtVergleichVon As TextBox = TabFiltern.Controls("txtVergleichVon" & zeile)
                    Dim txtVergleichBis As TextBox = TabFiltern.Controls("txtVergleichBis" & zeile)
                    Dim chkMarkiert As CheckBox = TabFiltern.Controls("chkMarkiert" & zeile)
                    cmbVerknüpf.SelectedValue = CInt(filterFeld.FilterVerknüpfung)
                    cmbFeld.SelectedValue = filterFeld.FilterFeldName
                    cmbVergleich.SelectedValue = CInt(filterFeld.FilterVergleich)
                    ' For flag fields the stored compare value is read as a boolean, and a missing
                    ' value counts as checked; other fields put it into the value text box.
                    If cmbFeld.Text = "Markiert" Or cmbFeld.Text = "Bankeinzug" OrElse cmbFeld.Text = "Mahnen" Then
                        chkMarkiert.Checked = UtilBool.NZ(filterFeld.FilterVergleichMit, True)
                    Else
                        txtVergleichMit.Text = filterFeld.FilterVergleichMit
                    End If

                    txtVergleichVon.Text = filterFeld.FilterVergleichVon
                    txtVergleichBis.Text = filterFeld.FilterVergleichBis
                    ' Shows the right comparison inputs for the restored comparison choice, since
                    ' the handler does not run for values set in code.
                    SetSpezVonBisComboVisible(cmbVergleich)
                    zeile += 1
                Next

            End If
            If m_ErweitertFilter.SortierenFirstSortCrit IsNot Nothing Then
                cmbSortierenNachFeld.SelectedValue = m_ErweitertFilter.SortierenFirstSortCrit.SortiertNach
                grpSortierenNach.SetSelectedValue(m_ErweitertFilter.SortierenFirstSortCrit.SortierRichtung)
            End If
            If m_ErweitertFilter.SortierenSecondSortCrit IsNot Nothing Then
                cmbSortierenDannNach.SelectedValue = m_ErweitertFilter.SortierenSecondSortCrit.SortiertNach
                grpSortierenDannNach.SetSelectedValue(m_ErweitertFilter.SortierenSecondSortCrit.SortierRichtung)
            End If
            txtUmsatzNettoVon.EvrovanText = UtilDouble.NZ(m_ErweitertFilter.UmsatzNettoVon)
            txtUmsatzNettoBis.EvrovanText = UtilDouble.NZ(m_ErweitertFilter.UmsatzNettoBis)
            check_KasseUmsatz.Checked = UtilBool.NZ(m_ErweitertFilter.UmsatzMitKasse)
            check_RGUmsatz.Checked = UtilBool.NZ(m_ErweitertFilter.UmsatzMitRechnung)
            check_LSUmsatz.Checked = UtilBool.NZ(m_ErweitertFilter.UmsatzMitLieferschein)
            ctlEingRechDatum.SelectedItem = m_ErweitertFilter.UmsatzDatumText
            ' The date pickers are restored and enabled only for the "Eingrenzung" choice; other
            ' choices leave them as they are.
            If UtilString.NZ(ctlEingRechDatum.SelectedItem) = "Eingrenzung" Then

                ctlEingRechDatum.CtlEingrenzDtpVon.Value = m_ErweitertFilter.UmsatzDatum.Von
                ctlEingRechDatum.CtlEingrenzDtpBis.Value = m_ErweitertFilter.UmsatzDatum.Bis
                ctlEingRechDatum.CtlEingrenzDtpVon.Enabled = True
                ctlEingRechDatum.CtlEingrenzDtpBis.Enabled = True
            End If

            ' The n-th stored interest fills link combo n and interest combo n.
            If m_ErweitertFilter.Interessen IsNot Nothing Then
                Dim zeile = 1
                For Each interesse In m_ErweitertFilter.Interessen
                    Dim cmbVerknüpf As ComboBox = grpInteressen.Controls("cmbInteresseVerknpf" & zeile)
                    Dim cmbInteresse As ComboBox = grpInteressen.Controls("cmbInteresse" & zeile)
                    cmbVerknüpf.SelectedValue = CInt(interesse.FilterVerknüpfung)
                    cmbInteresse.SelectedValue = interesse.InteressenID
                    zeile += 1
                Next
            End If


            ' Both refreshes run after all values are in place, so the enabled and visible states
            ' match the restored rows.
            RefreshFilterFelderEnabledStatus()
            RefreshInteressenEnableStatus()
        End If

    End Sub

    ''' <summary>
    ''' Builds a new filter object on each call, replacing the one read by FilterToControls.
    ''' </summary>
    Private Sub ControlsToFilter()

        m_ErweitertFilter = New AdrEingrenzFilterErweitert
        m_ErweitertFilter.Gruppe = cmbGruppe.SelectedValue
        m_ErweitertFilter.Bezeichnung = cmbAuswahl.Text
        m_ErweitertFilter.ID = cmbAuswahl.SelectedValue
        m_ErweitertFilter.GlobalFilter = chkGlobal.Checked
        Dim filterFelder As New List(Of AdrEingrenzFilterFeldEingrenzung)


        ' Row 1 counts only when a field is chosen and either a comparison is set or the flag
        ' checkbox is shown; otherwise FilterFelder is not assigned at all.
        If Not UtilString.IsStringLeer(cmbFeld1.Text) AndAlso (Not UtilString.IsStringLeer(cmbVergleich1.Text) OrElse chkMarkiert1.Visible) Then
            Dim filterFeldEingrenzung As AdrEingrenzFilterFeldEingrenzung
            filterFeldEingrenzung = New AdrEingrenzFilterFeldEingrenzung
            filterFeldEingrenzung.FilterFeldName = cmbFeld1.Text
            ' The second column of the selected field row is stored as the field's user-defined
            ' number.
            filterFeldEingrenzung.FilterFeldUserDefNummer = DirectCast(cmbFeld1.SelectedItem, DataRowView).Row(1)
            filterFeldEingrenzung.FilterVergleich = cmbVergleich1.SelectedValue
            ' Flag fields store 1 or 0 from the checkbox; other fields store the value box text.
            ' The from and to texts are stored in both cases.
            filterFeldEingrenzung.FilterVergleichMit = IIf(chkMarkiert1.Visible, IIf(chkMarkiert1.Checked, 1, 0), txtVergleichMit1.Text)
            filterFeldEingrenzung.FilterVergleichVon = txtVergleichVon1.Text
            filterFeldEingrenzung.FilterVergleichBis = txtVergleichBis1.Text
            filterFelder.Add(filterFeldEingrenzung)

            ' Rows 2 to 6 are collected in order and collection stops at the first row
            ' GetFilterFeldZuZeile returns Nothing for, so a filled row after an empty one is not
            ' read.
            filterFeldEingrenzung = GetFilterFeldZuZeile(2)
            If filterFeldEingrenzung IsNot Nothing Then
                filterFelder.Add(filterFeldEingrenzung)
                filterFeldEingrenzung = GetFilterFeldZuZeile(3)
                If filterFeldEingrenzung IsNot Nothing Then
                    filterFelder.Add(filterFeldEingrenzung)
                    filterFeldEingrenzung = GetFilterFeldZuZeile(4)

                    If filterFeldEingrenzung IsNot Nothing Then
                        filterFelder.Add(filterFeldEingrenzung)
                        filterFeldEingrenzung = GetFilterFeldZuZeile(5)

                        If filterFeldEingrenzung IsNot Nothing Then
                            filterFelder.Add(filterFeldEingrenzung)
                            filterFeldEingrenzung = GetFilterFeldZuZeile(6)
                            If filterFeldEingrenzung IsNot Nothing Then
                                filterFelder.Add(filterFeldEingrenzung)
                            End If
                        End If
                    End If
                End If
            End If
            m_ErweitertFilter.FilterFelder = filterFelder
        End If

        ' A sort criterion is created only when its field combo has a value, using the shown name,
        ' the second column of the selected row and the chosen direction.
        If Not UtilString.IsStringLeer(cmbSortierenNachFeld.SelectedValue) Then
            m_ErweitertFilter.SortierenFirstSortCrit = New AdrEingrenzFilterSortierung(cmbSortierenNachFeld.Text, DirectCast(cmbSortierenNachFeld.SelectedItem, DataRowView).Row(1), grpSortierenNach.GetSelectedValue)
        End If
        If Not UtilString.IsStringLeer(cmbSortierenDannNach.SelectedValue) Then
            m_ErweitertFilter.SortierenSecondSortCrit = New AdrEingrenzFilterSortierung(cmbSortierenDannNach.Text, DirectCast(cmbSortierenDannNach.SelectedItem, DataRowView).Row(1), grpSortierenDannNach.GetSelectedValue)
        End If
        m_ErweitertFilter.UmsatzNettoVon = UtilDouble.NZ(txtUmsatzNettoVon.Text)
        m_ErweitertFilter.UmsatzNettoBis = UtilDouble.NZ(txtUmsatzNettoBis.Text)
        m_ErweitertFilter.UmsatzDatum = ctlEingRechDatum.GetEingrenzung
        m_ErweitertFilter.UmsatzDatumText = UtilString.NZ(ctlEingRechDatum.SelectedItem)
        m_ErweitertFilter.UmsatzMitKasse = UtilBool.NZ(check_KasseUmsatz.Checked)
        m_ErweitertFilter.UmsatzMitRechnung = UtilBool.NZ(check_RGUmsatz.Checked)
        m_ErweitertFilter.UmsatzMitLieferschein = UtilBool.NZ(check_LSUmsatz.Checked)

        Dim Interessen As New List(Of AdrEingrenzFilterInteresse)
        ' Interest row 1 is kept when its value is anything but '-'; otherwise Interessen is not
        ' assigned.
        If cmbInteresse1.SelectedValue <> "-" Then
            Dim interesse As AdrEingrenzFilterInteresse
            ' The first interest always gets the link Nix, since nothing comes before it to be
            ' linked to.
            interesse = New AdrEingrenzFilterInteresse(AdrEingrenzFilterVerknüpfungOption.Nix, cmbInteresse1.SelectedValue)
            Interessen.Add(interesse)
            ' Rows 2 to 4 are collected in order and collection stops at the first row that gives
            ' Nothing.
            interesse = GetInteresseZuZeile(2)
            If interesse IsNot Nothing Then
                Interessen.Add(interesse)
                interesse = GetInteresseZuZeile(3)
                If interesse IsNot Nothing Then
                    Interessen.Add(interesse)
                    interesse = GetInteresseZuZeile(4)

                    If interesse IsNot Nothing Then
                        Interessen.Add(interesse)

                    End If
                End If
            End If
            m_ErweitertFilter.Interessen = Interessen
        End If
    End Sub
    ''' <summary>
    ''' Returns the interest of one row, or Nothing when that row has no link (Nix) or its interest
    ''' is '-'.
    ''' </summary>
    Private Function GetInteresseZuZeile(zeile As Integer) As AdrEingrenzFilterInteresse
        Dim cmbVerknüpf As ComboBox = grpInteressen.Controls("cmbInteresseVerknpf" & zeile)
        Dim cmbInteresse As ComboBox = grpInteressen.Controls("cmbInteresse" & zeile)
        If cmbVerknüpf.SelectedValue <> AdrEingrenzFilterVerknüpfungOption.Nix AndAlso cmbInteresse.SelectedValue <> "-" Then
            Dim interesse As New AdrEingrenzFilterInteresse(cmbVerknüpf.SelectedValue, cmbInteresse.SelectedValue)
            Return interesse
        Else
            Return Nothing
        End If
    End Function
End Class
