' Keeps the extended address-restriction dialog's filter rows, interest rows, sorting and turnover
' inputs consistent, and moves values between these controls and the filter object
' m_ErweitertFilter. Controls are found by a name plus a trailing row digit, so each helper takes
' the row number from the last character of the combo it is given and reaches the other controls
' of that row through TabFiltern or grpInteressen. Each committed combo selection reruns the
' refresh routines. These pass enabled state from row to row and switch between checkbox and text
' inputs. FilterToControls loads m_ErweitertFilter into the controls, while the OK button first
' offers to save and then lets ControlsToFilter rebuild m_ErweitertFilter before the dialog
' closes.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Partial Public Class AdrErweitertEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Enabling follows a chain across rows: text in cmbFeldN enables row N's comparison controls,
    ''' cmbVergleichN's enabled state is copied to cmbVerknüpfN+1, and an enabled link combo with a
    ''' chosen value enables cmbFeldN+1. Each call group moves this state one step along the chain,
    ''' so running the groups again carries a change further. The last group then picks checkbox or
    ''' comparison inputs per row.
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

        'Filter und Verknüpfungsfelder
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

        'markiert
        SetMarkiertControlsVisibleStatus(cmbFeld1)
        SetMarkiertControlsVisibleStatus(cmbFeld2)
        SetMarkiertControlsVisibleStatus(cmbFeld3)
        SetMarkiertControlsVisibleStatus(cmbFeld4)
        SetMarkiertControlsVisibleStatus(cmbFeld5)
        SetMarkiertControlsVisibleStatus(cmbFeld6)

    End Sub
    ''' <summary>
    ''' Enables cmbFeldN for the link combo cmbVerknüpfN only when the link combo is itself enabled
    ''' and has a selected value. UtilInt.NZ turns a missing value into -1, so an empty selection
    ''' and a -1 entry both disable the field. Example: cmbVerknüpf3 gives index 3 and controls
    ''' cmbFeld3.
    ''' </summary>
    Private Sub SetFeldControlsEnableStatus(ByVal cmb As ComboBox)
        ' The last character of the name is converted to Integer implicitly, which allows only row
        ' digits 1–9. For example, "cmbFeld4" yields 4.
        Dim indexCmb As Integer = UtilString.Right(cmb.Name, 1)
        If cmb.Enabled = False OrElse UtilInt.NZ(cmb.SelectedValue, -1) = -1 Then
            Me.TabFiltern.Controls("cmbFeld" & indexCmb).Enabled = False
        Else
            Me.TabFiltern.Controls("cmbFeld" & indexCmb).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies a comparison combo's enabled state to the next row's link combo. Because + binds
    ''' tighter than &amp;, cmbVergleich5 builds the name "cmbVerknüpf6".
    ''' </summary>
    Private Sub SetVerknüpfControlsEnableStatus(ByVal cmb As ComboBox)
        Dim indexCmb As Integer = UtilString.Right(cmb.Name, 1)
        Me.TabFiltern.Controls("cmbVerknüpf" & indexCmb + 1).Enabled = cmb.Enabled


    End Sub

    ''' <summary>
    ''' Enables row N's operator combo, from/to boxes, dash label and single value box as soon as
    ''' cmbFeldN shows any text. Whether cmbFeldN itself is enabled does not matter here.
    ''' </summary>
    Private Sub SetVergleichControlsEnableStatus(ByVal cmb As ComboBox)
        Dim indexCmb As Integer = UtilString.Right(cmb.Name, 1)
        Dim vergleichEnabled As Boolean = False

        If UtilString.IsStringLeer(cmb.Text) Then
            vergleichEnabled = False
        Else
            vergleichEnabled = True
        End If

        Me.TabFiltern.Controls("cmbVergleich" & indexCmb).Enabled = vergleichEnabled
        Me.TabFiltern.Controls("txtVergleichVon" & indexCmb).Enabled = vergleichEnabled
        Me.TabFiltern.Controls("txtVergleichBis" & indexCmb).Enabled = vergleichEnabled
        Me.TabFiltern.Controls("lblVergleichStrich" & indexCmb).Enabled = vergleichEnabled
        Me.TabFiltern.Controls("txtVergleichMit" & indexCmb).Enabled = vergleichEnabled

    End Sub

    ''' <summary>
    ''' For the checkbox-type fields Markiert, Bankeinzug and Mahnen, the row shows only
    ''' chkMarkiertN and hides the comparison combo and all text inputs. For any other field the
    ''' checkbox is hidden, the comparison combo is shown, and SetSpezVonBisComboVisible decides
    ''' which text inputs appear.
    ''' </summary>
    Private Sub SetMarkiertControlsVisibleStatus(ByVal cmb As ComboBox)
        Dim indexCmb As Integer = UtilString.Right(cmb.Name, 1)
        Dim vergleichVisible As Boolean = False
        Dim vonBisEnabled As Boolean = False
        If cmb.Text = "Markiert" OrElse cmb.Text = "Bankeinzug" OrElse cmb.Text = "Mahnen" Then
            Me.TabFiltern.Controls("chkMarkiert" & indexCmb).Visible = True
            ' vergleichVisible and vonBisEnabled are still False at this point, so these lines
            ' hide the inputs. The assignment below them only keeps vergleichVisible False for the
            ' final line.
            Me.TabFiltern.Controls("txtVergleichMit" & indexCmb).Visible = vergleichVisible
            Me.TabFiltern.Controls("txtVergleichVon" & indexCmb).Visible = vonBisEnabled
            Me.TabFiltern.Controls("txtVergleichBis" & indexCmb).Visible = vonBisEnabled
            Me.TabFiltern.Controls("lblVergleichStrich" & indexCmb).Visible = vonBisEnabled
            vergleichVisible = False
        Else
            Me.TabFiltern.Controls("chkMarkiert" & indexCmb).Visible = False
            'Vergleich DLG: Von/Bi Felder raus
            SetSpezVonBisComboVisible(Me.TabFiltern.Controls("cmbVergleich" & indexCmb))
            vergleichVisible = True
        End If
        ' This runs after both branches, so the comparison combo is hidden exactly when the row is
        ' in checkbox mode.
        Me.TabFiltern.Controls("cmbVergleich" & indexCmb).Visible = vergleichVisible
    End Sub


    ''' <summary>
    ''' Every committed choice in a field, link or comparison combo reruns the full refresh of rows
    ''' 1–6. cmbVergleich1–5 are also handled by cmbVergleich_SelectionChangeCommitted, so both
    ''' handlers run for them, while cmbVergleich6 is handled only by that other handler.
    ''' </summary>
    Private Sub cmbFilter_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cmbFeld1.SelectionChangeCommitted, _
        cmbFeld2.SelectionChangeCommitted, _
        cmbFeld3.SelectionChangeCommitted, _
        cmbFeld4.SelectionChangeCommitted, _
        cmbFeld5.SelectionChangeCommitted, _
        cmbFeld6.SelectionChangeCommitted, _
        cmbVerknüpf2.SelectionChangeCommitted, _
        cmbVerknüpf3.SelectionChangeCommitted, _
        cmbVerknüpf4.SelectionChangeCommitted, _
        cmbVerknüpf5.SelectionChangeCommitted, _
        cmbVerknüpf6.SelectionChangeCommitted, _
        cmbVergleich1.SelectionChangeCommitted, _
        cmbVergleich2.SelectionChangeCommitted, _
        cmbVergleich3.SelectionChangeCommitted, _
        cmbVergleich4.SelectionChangeCommitted, _
        cmbVergleich5.SelectionChangeCommitted


        'Markiert, Bankeinzug und Mahnen nicht in der Vergleich-Combo ausweisen
        RefreshFilterFelderEnabledStatus()

    End Sub

    Private Sub cmbVergleich_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cmbVergleich1.SelectionChangeCommitted, _
        cmbVergleich2.SelectionChangeCommitted, _
        cmbVergleich3.SelectionChangeCommitted, _
        cmbVergleich4.SelectionChangeCommitted, _
        cmbVergleich5.SelectionChangeCommitted, _
        cmbVergleich6.SelectionChangeCommitted

        ' The cast is to ComboBox because every handled event comes from a comparison combo.
        SetSpezVonBisComboVisible(CType(sender, ComboBox))
    End Sub

    ''' <summary>
    ''' Chooses one row's text inputs from its selected comparison option. VonBis shows the from
    ''' box, the to box and the dash, and hides the single value box. Leer and NichtLeer hide all
    ''' four inputs, since they need no value. Any other option shows only the single value box. The
    ''' row number again comes from the last character of the combo's name.
    ''' </summary>
    Private Sub SetSpezVonBisComboVisible(ByVal vergleichCombo As ComboBox)
        ' Für Vergleich "zwischen" wird von bis angeboten
        With vergleichCombo
            If Not vergleichCombo Is Nothing Then
                Dim indexCmb As Integer = UtilString.Right(.Name, 1)
                Dim selected As Object = .SelectedValue
                ' SelectedValue is an Object, so these comparisons against enum members are
                ' resolved at run time.
                If selected = AdrEingrenzFilterVergleichOption.VonBis Then
                    'Vergleich DLG: Von/Bi Felder einblenden
                    Me.TabFiltern.Controls("txtVergleichVon" & indexCmb).Visible = True
                    Me.TabFiltern.Controls("txtVergleichBis" & indexCmb).Visible = True
                    Me.TabFiltern.Controls("lblVergleichStrich" & indexCmb).Visible = True
                    Me.TabFiltern.Controls("txtVergleichMit" & indexCmb).Visible = False
                ElseIf selected = AdrEingrenzFilterVergleichOption.Leer OrElse selected = AdrEingrenzFilterVergleichOption.NichtLeer Then
                    'Vergleich DLG: Von/Bis Felder raus und keine Felder einblenden
                    Me.TabFiltern.Controls("txtVergleichVon" & indexCmb).Visible = False
                    Me.TabFiltern.Controls("txtVergleichBis" & indexCmb).Visible = False
                    Me.TabFiltern.Controls("lblVergleichStrich" & indexCmb).Visible = False
                    Me.TabFiltern.Controls("txtVergleichMit" & indexCmb).Visible = False
                Else
                    'Vergleich DLG: Von/Bis Felder raus und Felder einblenden
                    Me.TabFiltern.Controls("txtVergleichVon" & indexCmb).Visible = False
                    Me.TabFiltern.Controls("txtVergleichBis" & indexCmb).Visible = False
                    Me.TabFiltern.Controls("lblVergleichStrich" & indexCmb).Visible = False
                    Me.TabFiltern.Controls("txtVergleichMit" & indexCmb).Visible = True
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Changing the group reloads the field and sort combos before anything else uses them.
    ''' </summary>
    Private Sub cmbGruppe_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGruppe.SelectionChangeCommitted
        ' Neu laden
        LoadFilterSortierFeldCombos()
    End Sub


    ''' <summary>
    ''' The interest rows use the same chain as the filter rows: cmbInteresseVerknpfN enables
    ''' cmbInteresseN, and cmbInteresseN's enabled state is copied to cmbInteresseVerknpfN+1. A link
    ''' combo's state is set by a later call in each group. The groups are therefore repeated with a
    ''' shrinking tail, so that a change in row 2 reaches row 4.
    ''' </summary>
    Private Sub RefreshInteressenEnableStatus()
        SetInteressenControlEnableStatus(cmbInteresseVerknpf2)
        SetInteressenControlEnableStatus(cmbInteresseVerknpf3)
        SetInteressenControlEnableStatus(cmbInteresseVerknpf4)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse1)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse2)
        SetInteressenVerknüpfControlsEnableStatus(cmbInteresse3)

        'Interessen und Verknüpfungsfelder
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
    ''' Enables cmbInteresseN only when cmbInteresseVerknpfN is enabled and has a value other than
    ''' -1. An empty selection counts as -1.
    ''' </summary>
    Private Sub SetInteressenControlEnableStatus(ByVal cmb As ComboBox)
        Dim indexCmb As Integer = UtilString.Right(cmb.Name, 1)
        If cmb.Enabled = False OrElse UtilInt.NZ(cmb.SelectedValue, -1) = -1 Then
            Me.grpInteressen.Controls("cmbInteresse" & indexCmb).Enabled = False
        Else
            Me.grpInteressen.Controls("cmbInteresse" & indexCmb).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Example: cmbInteresse3 passes its enabled state to cmbInteresseVerknpf4.
    ''' </summary>
    Private Sub SetInteressenVerknüpfControlsEnableStatus(ByVal cmb As ComboBox)
        Dim indexCmb As Integer = UtilString.Right(cmb.Name, 1)
        Me.grpInteressen.Controls("cmbInteresseVerknpf" & indexCmb + 1).Enabled = cmb.Enabled
    End Sub

    ''' <summary>
    ''' Any committed choice in an interest or interest-link combo recomputes the enabled states of
    ''' all interest rows.
    ''' </summary>
    Private Sub cmbInteresse_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cmbInteresse1.SelectionChangeCommitted, _
        cmbInteresse2.SelectionChangeCommitted, _
        cmbInteresse3.SelectionChangeCommitted, _
        cmbInteresseVerknpf2.SelectionChangeCommitted, _
        cmbInteresseVerknpf3.SelectionChangeCommitted, _
        cmbInteresseVerknpf4.SelectionChangeCommitted
        'Interessen Filterzeile aktiv/inaktiv - Verknüpfungsfeld aktiv/inaktiv
        RefreshInteressenEnableStatus()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancel leaves m_ErweitertFilter untouched and closes the dialog with
        ' DialogResult.Cancel.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The save prompt runs before ControlsToFilter replaces m_ErweitertFilter with a freshly built
    ''' object. The dialog then closes with OK.
    ''' </summary>
    Private Sub btnFunktion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFunktion.Click
        ' OK-Button

        CheckFilterSpeichern()

        ' Control ==> Filter
        ControlsToFilter()

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CheckFilterSpeichern()

        ' Asks only when cmbAuswahl holds a filter name and btnSpeichern is enabled. Answering
        ' "Nicht speichern" skips Speichern, but the OK path still goes on.
        If Not UtilString.IsStringLeer(Me.cmbAuswahl.Text) AndAlso Me.btnSpeichern.Enabled Then
            If EvrovanMsgBox.Show("Änderungen an Eingrenzung speichern?", EvrovanMsgBoxStyle.ButtonYesNo, _
                               "Speichern", "Nicht speichern", _
                               "AdrErweitertEingr", "FilterSpeichern", "Hinweis") = EvrovanMsgBoxResult.EvrovanYes Then
                Speichern()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Does nothing when m_ErweitertFilter is Nothing. Group and global flag are set first and the
    ''' combos are reloaded, so the field and sort lists match the group before selected values are
    ''' assigned. At the end, both refresh routines rebuild enabled and visible states from the
    ''' restored values.
    ''' </summary>
    Private Sub FilterToControls()

        If Not m_ErweitertFilter Is Nothing Then

            ' Gruppe
            Me.cmbGruppe.SelectedValue = m_ErweitertFilter.FilterUnterGruppe
            Me.chkGlobal.Checked = CBool(m_ErweitertFilter.GlobalFilter)

            ' Filtercombos neu laden
            LoadFilterSortierFeldCombos()

            ' Filterfelder setzen

            ' Filter und Verknüpfungsfelder
            If Not m_ErweitertFilter.FilterFelder Is Nothing Then
                ' z maps the n-th stored filter row to the controls of row n, starting at 1.
                Dim z As Integer = 1
                Dim cmbVerknuep As ComboBox
                Dim cmbFeld As ComboBox
                Dim cmbVerglei As ComboBox
                Dim txtVerglMit As TextBox
                Dim txtVerglVon As TextBox
                Dim txtVerglBis As TextBox
                Dim chkMarkiert As CheckBox
                ' Filterfelder durchlaufen
                For Each FilterZeile As AdrEingrenzFilterFeldEingrenzung In m_ErweitertFilter.FilterFelder
                    'Controls ansprechen 
                    cmbVerknuep = CType(Me.TabFiltern.Controls("cmbVerknüpf" & z), ComboBox)
                    cmbFeld = CType(Me.TabFiltern.Controls("cmbFeld" & z), ComboBox)
                    cmbVerglei = CType(Me.TabFiltern.Controls("cmbVergleich" & z), ComboBox)
                    txtVerglMit = CType(Me.TabFiltern.Controls("txtVergleichMit" & z), TextBox)
                    txtVerglVon = CType(Me.TabFiltern.Controls("txtVergleichVon" & z), TextBox)
                    txtVerglBis = CType(Me.TabFiltern.Controls("txtVergleichBis" & z), TextBox)
                    chkMarkiert = CType(Me.TabFiltern.Controls("chkMarkiert" & z), CheckBox)

                    ' Werte setzen
                    cmbVerknuep.SelectedValue = CInt(FilterZeile.FilterVerknüpfung)
                    cmbFeld.SelectedValue = FilterZeile.FilterFeldName
                    cmbVerglei.SelectedValue = CInt(FilterZeile.FilterVergleich)
                    ' Checkbox-type fields keep their state in FilterVergleichMit. A missing value
                    ' comes back as checked, because True is the default given to UtilBool.NZ.
                    If cmbFeld.Text = "Markiert" OrElse cmbFeld.Text = "Bankeinzug" OrElse cmbFeld.Text = "Mahnen" Then
                        chkMarkiert.Checked = UtilBool.NZ(FilterZeile.FilterVergleichMit, True)
                    Else
                        txtVerglMit.Text = FilterZeile.FilterVergleichMit
                    End If
                    ' From/to texts are restored for every row. Which inputs are visible is
                    ' decided by SetSpezVonBisComboVisible below and by the refresh at the end.
                    txtVerglVon.Text = FilterZeile.FilterVergleichVon
                    txtVerglBis.Text = FilterZeile.FilterVergleichBis

                    'Vergleich DLG: Von/Bis Felder raus
                    SetSpezVonBisComboVisible(CType(cmbVerglei, ComboBox))

                    ' Nächste Zeile
                    z += 1

                Next

            End If

            'Sortierung setzen
            If Not m_ErweitertFilter.SortierenFirstSortCrit Is Nothing Then
                Me.cmbSortierenNachFeld.SelectedValue = m_ErweitertFilter.SortierenFirstSortCrit.SortiertNach
                ' The sort direction is restored through the radio group's SetSelectedValue, the
                ' same group whose GetSelectedValue ControlsToFilter reads.
                grpSortierenNach.SetSelectedValue(m_ErweitertFilter.SortierenFirstSortCrit.SortierRichtung)
            End If
            If Not m_ErweitertFilter.SortierenSecondSortCrit Is Nothing Then
                Me.cmbSortierenDannNach.SelectedValue = m_ErweitertFilter.SortierenSecondSortCrit.SortiertNach
                grpSortierenDannNach.SetSelectedValue(m_ErweitertFilter.SortierenSecondSortCrit.SortierRichtung)
            End If


            'Umsatz/Zeitraum-Status wiederherstellen
            Me.txtUmsatzNettoVon.EvrovanText = UtilDouble.NZ(m_ErweitertFilter.UmsatzNettoVon)
            Me.txtUmsatzNettoBis.EvrovanText = UtilDouble.NZ(m_ErweitertFilter.UmsatzNettoBis)

            Me.ctlEingRechDatum.SelectedItem = m_ErweitertFilter.UmsatzDatumText
            ' The date pickers are filled and enabled only when the stored period text is
            ' "Eingrenzung". For other choices they are left as they are.
            If UtilString.NZ(ctlEingRechDatum.SelectedItem) = "Eingrenzung" Then
                ctlEingRechDatum.CtlEingrenzDtpVon.Value = m_ErweitertFilter.UmsatzDatum.Von
                ctlEingRechDatum.CtlEingrenzDtpBis.Value = m_ErweitertFilter.UmsatzDatum.Bis
                ctlEingRechDatum.CtlEingrenzDtpVon.Enabled = True
                ctlEingRechDatum.CtlEingrenzDtpBis.Enabled = True
            End If

            Me.chkUmsatzInclFremd.Checked = m_ErweitertFilter.UmsatzInclFremd

            If Not m_ErweitertFilter.Interessen Is Nothing Then

                ' y does for the interest rows what z does for the filter rows.
                Dim y As Integer = 1
                Dim cmbInteressenVerknuep As ComboBox
                Dim cmbInteresse As ComboBox

                For Each FilterZeile As AdrEingrenzFilterInteresse In m_ErweitertFilter.Interessen
                    'Controls ansprechen 
                    cmbInteressenVerknuep = CType(Me.grpInteressen.Controls("cmbInteresseVerknpf" & y), ComboBox)
                    cmbInteresse = CType(Me.grpInteressen.Controls("cmbInteresse" & y), ComboBox)

                    ' Werte setzen
                    cmbInteressenVerknuep.SelectedValue = CInt(FilterZeile.FilterVerknüpfung)
                    cmbInteresse.SelectedValue = FilterZeile.InteressenID

                    y += 1

                Next

            End If

            ' Felder checken
            RefreshFilterFelderEnabledStatus()
            ' Interessen checken
            RefreshInteressenEnableStatus()
        End If

    End Sub

    ''' <summary>
    ''' Builds a new AdrEingrenzFilterErweitert each time, so anything not set below keeps the new
    ''' object's defaults rather than earlier values. The group comes from m_AdrGrp, and the name
    ''' and ID come from cmbAuswahl.
    ''' </summary>
    Private Sub ControlsToFilter()
        ' Filter zurücksetzen
        m_ErweitertFilter = New AdrEingrenzFilterErweitert
        m_ErweitertFilter.Gruppe = m_AdrGrp
        m_ErweitertFilter.Bezeichnung = Me.cmbAuswahl.Text
        m_ErweitertFilter.ID = Me.cmbAuswahl.SelectedValue
        m_ErweitertFilter.FilterUnterGruppe = UtilInt.NZ(Me.cmbGruppe.SelectedValue)
        ' The global flag is stored as text through CStr and read back with CBool in
        ' FilterToControls.
        m_ErweitertFilter.GlobalFilter = CStr(Me.chkGlobal.Checked)

        ' Filterfelder via Filtercombos

        ' Filter und Verknüpfungsfelder
        Dim filterZeilen As New List(Of AdrEingrenzFilterFeldEingrenzung)
        Dim filterZeile As AdrEingrenzFilterFeldEingrenzung

        ' Erste Zeile
        If Not UtilString.IsStringLeer(Me.cmbFeld1.Text) AndAlso _
            (Not UtilString.IsStringLeer(Me.cmbVergleich1.Text) OrElse Me.chkMarkiert1.Visible = True) Then
            ' Row 1 is taken only when a field is chosen and either a comparison is chosen or the
            ' markiert checkbox is visible. Checkbox-type fields hide the comparison combo, so the
            ' second condition covers them.
            filterZeile = New AdrEingrenzFilterFeldEingrenzung
            filterZeile.FilterFeldName = Me.cmbFeld1.Text
            ' Column 1 of the selected DataRowView supplies the field's number. This requires the
            ' field combo to be bound to rows with at least two columns.
            filterZeile.FilterFeldUserDefNummer = CInt(CType(Me.cmbFeld1.SelectedItem, DataRowView).Row(1))
            filterZeile.FilterVergleich = CType(Me.cmbVergleich1.SelectedValue, AdrEingrenzFilterVergleichOption)
            'Für Markiert Checkbox-Wert merken
            filterZeile.FilterVergleichMit = IIf(Me.chkMarkiert1.Visible, _
                                                                    IIf(Me.chkMarkiert1.Checked, 1, 0), _
                                                                    Me.txtVergleichMit1.Text)
            ' FilterVergleichMit above gets 1 or 0 from the checkbox when it is visible, and
            ' otherwise the value text.
            filterZeile.FilterVergleichVon = Me.txtVergleichVon1.Text
            filterZeile.FilterVergleichBis = Me.txtVergleichBis1.Text
            filterZeilen.Add(filterZeile)

            ' Zweite Zeile
            filterZeile = GetFilterFeldZuZeile(2)
            ' Rows 2 to 6 are nested, so the first row for which GetFilterFeldZuZeile returns
            ' Nothing ends collection. Later rows are dropped even when filled: with rows 1, 2 and
            ' 4 filled, two rows are stored.
            If Not filterZeile Is Nothing Then
                filterZeilen.Add(filterZeile)

                ' Dritte Zeile
                filterZeile = GetFilterFeldZuZeile(3)
                If Not filterZeile Is Nothing Then
                    filterZeilen.Add(filterZeile)

                    ' Vierte Zeile
                    filterZeile = GetFilterFeldZuZeile(4)
                    If Not filterZeile Is Nothing Then
                        filterZeilen.Add(filterZeile)

                        ' Fünfte Zeile
                        filterZeile = GetFilterFeldZuZeile(5)
                        If Not filterZeile Is Nothing Then
                            filterZeilen.Add(filterZeile)

                            ' Sechste Zeile
                            filterZeile = GetFilterFeldZuZeile(6)
                            If Not filterZeile Is Nothing Then
                                filterZeilen.Add(filterZeile)
                            End If
                        End If
                    End If
                End If
            End If

            ' FilterFelder is assigned only when row 1 qualifies. Otherwise it keeps the default
            ' of the new object.
            m_ErweitertFilter.FilterFelder = filterZeilen


        End If

        ' Sortierungen
        If Not UtilString.IsStringLeer(Me.cmbSortierenNachFeld.SelectedValue) Then
            ' A sort criterion is built only when its combo has a non-empty selected value. Its
            ' number comes from column 1 of the DataRowView and its direction from the radio
            ' group.
            m_ErweitertFilter.SortierenFirstSortCrit = _
            New AdrEingrenzFilterSortierung(Me.cmbSortierenNachFeld.Text, _
                                            CInt(CType(Me.cmbSortierenNachFeld.SelectedItem, DataRowView).Row(1)), _
                                            grpSortierenNach.GetSelectedValue)
        End If
        If Not UtilString.IsStringLeer(Me.cmbSortierenDannNach.SelectedValue) Then
            m_ErweitertFilter.SortierenSecondSortCrit = _
            New AdrEingrenzFilterSortierung(Me.cmbSortierenDannNach.Text, _
                                            CInt(CType(Me.cmbSortierenDannNach.SelectedItem, DataRowView).Row(1)), _
                                            grpSortierenDannNach.GetSelectedValue)
        End If

        'NETTO-Umsätze
        m_ErweitertFilter.UmsatzNettoVon = UtilDouble.NZ(Me.txtUmsatzNettoVon.Text)
        ' UtilDouble.NZ turns the turnover texts into numbers. The date range and its display text
        ' come from ctlEingRechDatum, and FilterToControls compares that text with "Eingrenzung".
        m_ErweitertFilter.UmsatzNettoBis = UtilDouble.NZ(Me.txtUmsatzNettoBis.Text)
        m_ErweitertFilter.UmsatzDatum = Me.ctlEingRechDatum.GetEingrenzung
        m_ErweitertFilter.UmsatzDatumText = UtilString.NZ(Me.ctlEingRechDatum.SelectedItem)
        m_ErweitertFilter.UmsatzInclFremd = Me.chkUmsatzInclFremd.Checked

        ' Interessen
        Dim interessenZeilen As New List(Of AdrEingrenzFilterInteresse)
        Dim interessenZeile As AdrEingrenzFilterInteresse

        ' Erste Zeile
        If Me.cmbInteresse1.SelectedValue <> "-" Then
            ' "-" is the entry for no interest. Row 1 gets the link Nix because it has no row
            ' before it. Rows 2–4 stop at the first gap, just as the filter rows do.
            interessenZeile = New AdrEingrenzFilterInteresse( _
                                                                    AdrEingrenzFilterVerknüpfungOption.Nix, _
                                                                    CStr(Me.cmbInteresse1.SelectedValue))
            interessenZeilen.Add(interessenZeile)

            ' Zweite Zeile
            interessenZeile = GetInteresseZuZeile(2)
            If Not interessenZeile Is Nothing Then
                interessenZeilen.Add(interessenZeile)

                ' Dritte Zeile
                interessenZeile = GetInteresseZuZeile(3)
                If Not interessenZeile Is Nothing Then
                    interessenZeilen.Add(interessenZeile)

                    ' Vierte Zeile
                    interessenZeile = GetInteresseZuZeile(4)
                    If Not interessenZeile Is Nothing Then
                        interessenZeilen.Add(interessenZeile)

                    End If
                End If
            End If

            ' Interessen is assigned only when row 1 has an interest.
            m_ErweitertFilter.Interessen = interessenZeilen
        End If

    End Sub

    ''' <summary>
    ''' Returns an interest row only when its link combo is not Nix and its interest is not "-".
    ''' Otherwise it returns Nothing, which ends collection in ControlsToFilter. Example: row 3 with
    ''' link Nix gives Nothing even if an interest is selected.
    ''' </summary>
    Private Function GetInteresseZuZeile(ByVal zeile As Integer) As AdrEingrenzFilterInteresse
        Dim cmbInteressenVerknuep As ComboBox = CType(Me.grpInteressen.Controls("cmbInteresseVerknpf" & zeile), ComboBox)
        Dim cmbInteresse As ComboBox = CType(Me.grpInteressen.Controls("cmbInteresse" & zeile), ComboBox)

        If cmbInteressenVerknuep.SelectedValue <> AdrEingrenzFilterVerknüpfungOption.Nix AndAlso _
            cmbInteresse.SelectedValue <> "-" Then
            Return New AdrEingrenzFilterInteresse( _
                                                    CType(cmbInteressenVerknuep.SelectedValue, AdrEingrenzFilterVerknüpfungOption), _
                                                    CStr(cmbInteresse.SelectedValue))
        Else
            Return Nothing
        End If
    End Function

End Class
