' Holds the batch-entry form's logic for moving articles between the grid, the per-article order
' flags and the merchandise-management export. Articles arrive one at a time through txtISBN and
' ArtikelEintragen, or in bulk through loadList, whose list is later replayed through that same
' ArtikelEintragen path when cmd_SaveFromList is clicked. Grid edits write quantity and order mark
' back into listArtikel and re-enter an article when its number changes. They also keep the header
' boxes cbVorm, cbLager and cbVerl in step with the per-row columns through AllChecked. The shared
' werteGeladen flag gates grid handling and export, and closing the form saves through
' DatenSpeichern.
Imports System
Imports System.Windows.Forms
Imports Quatero.Artikel
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Constants
Imports Quatero.Bestellsystem
Imports Quatero.Artikel.Artikelverwaltung
Imports Quatero.Controls.Suche
Imports Quatero.Controls


Partial Public Class ISBNStapel2
    Inherits LightForm


#Region "Membervariablen"
#Region "Artikel hinzufügen"
#End Region

#End Region

#Region "Methoden"
    ''' <summary>
    ''' Sets which order-option boxes are shown for the source selected in cmb, which is either
    ''' cmb_Datenbank or cmb_EinheitsVerlag. The stock-order box appears only when that source has a
    ''' non-empty stock account number, and it is unchecked whenever it is hidden so that a hidden
    ''' option cannot stay active. The publisher box starts hidden and is shown for DB_Bratavan, or
    ''' for DB_KNV when that source has both a stock number and a VKN_KNV_Bestellanstalt value.
    ''' </summary>
    Private Sub check_LagerBestellungVisible(cmb As ComboBox)
        check_Vormerken.Visible = True
        check_Verlagsbest.Visible = False
        Select Case cmb.SelectedItem.ToString
            Case SuchArt.DB_KOE
                If Grunddaten.KOEZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            ' Here the publisher box needs the stock number too, because its check is nested
            ' inside the stock-number branch.
            Case SuchArt.DB_KNV
                If Grunddaten.KNVZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                    If Grunddaten.KNVZugang.VKN_KNV_Bestellanstalt <> "" Then
                        check_Verlagsbest.Visible = True
                    End If
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            Case SuchArt.DB_Bratavan
                check_Verlagsbest.Visible = True
                If Grunddaten.BratavanZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            Case SuchArt.DB_UMBREIT
                If Grunddaten.UmbreitZugang.propVerkehrsnummerLager <> "" Then
                    check_Lagerbestellung.Visible = True
                Else
                    check_Lagerbestellung.Visible = False
                    check_Lagerbestellung.Checked = False
                End If
            ' Direct entry supports neither stock order nor reservation, so both boxes are hidden
            ' and cleared. An item matching no case keeps Vormerken shown, the publisher box
            ' hidden and the stock box unchanged.
            Case "IBU Direkteingabe"
                check_Lagerbestellung.Visible = False
                check_Lagerbestellung.Checked = False
                check_Vormerken.Visible = False
                check_Vormerken.Checked = False
        End Select


    End Sub

    ''' <summary>
    ''' Prepares the form for a bulk import. The list is stored for cmd_SaveFromList_Click, and the
    ''' form is shown modally, so the call returns only after the form closes. An empty ButtonText
    ''' keeps the button's existing caption.
    ''' </summary>
    Public Sub loadList(lst As List(Of clsBaseArtikel), Optional ByVal ButtonText As String = "")
        If ButtonText <> "" Then
            cmd_SaveFromList.Text = ButtonText
        End If
        cmd_SaveFromList.Visible = True
        lstTempArtikel = lst
        objUtil.showPushInfo("Bitte bei Bedarf einheitliche Kundendaten eintragen und auf den Knopf '" & ButtonText & "' klicken, damit die Eintragungen übernommen werden.", 10)
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Replays the stored list through the single-article path: each number is written into txtISBN
    ''' and ArtikelEintragen is called, so customer data entered on the form applies to every
    ''' article. EAN takes precedence over ISBN, and articles with neither are counted and reported
    ''' together after the loop. Example: a list of 5 in which 2 lack both numbers enters 3 articles
    ''' and reports "2 Artikel konnten …".
    ''' </summary>
    Private Sub cmd_SaveFromList_Click(sender As Object, e As System.EventArgs) Handles cmd_SaveFromList.Click
        If lstTempArtikel Is Nothing Then Exit Sub
        Dim errorint = 0
        For i = 0 To lstTempArtikel.Count - 1
            If Trim(lstTempArtikel(i).EAN) <> "" Then
                txtISBN.Text = Trim(lstTempArtikel(i).EAN)
                ArtikelEintragen()
            ElseIf Trim(lstTempArtikel(i).ISBN) <> "" Then
                txtISBN.Text = Trim(lstTempArtikel(i).ISBN)
                ArtikelEintragen()
            Else
                errorint += 1

            End If
        Next
        If errorint > 0 Then
            objUtil.showMessageOK(errorint.ToString & " Artikel konnten aufgrund fehlender ISBN/EAN nicht übertragen werden.", "Keine Nummer vorhanden")
        End If
        ' Hiding the button afterwards means each list given to loadList is entered only once
        ' through this button.
        cmd_SaveFromList.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors the customer name into the order mark while a KOE source is selected. The copy
    ''' happens only when the order mark is empty or is contained in the customer text; for example,
    ''' a mark of "Mü" becomes "Mül" as the name grows, while a mark the user changed to something
    ''' else is left alone.
    ''' </summary>
    Private Sub txt_Kundenname_TextChanged(sender As Object, e As EventArgs) Handles txt_Kunde.TextChanged
        If getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann Or getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann_Verlag Then
            If Not blnLockKOEBestellzeichen Then
                If (txt_Bestellzeichen.Text = "" Or txt_Kunde.Text.Contains(txt_Bestellzeichen.Text)) Then
                    ' The lock is needed because assigning txt_Bestellzeichen.Text raises
                    ' txt_Bestellzeichen_TextChanged, which would otherwise copy the value
                    ' straight back.
                    blnLockKOEBestellzeichen = True
                    txt_Bestellzeichen.Text = txt_Kunde.Text
                    blnLockKOEBestellzeichen = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counterpart of the customer-name handler. It copies the order mark into txt_Kunde under the
    ''' same containment rule and uses the same lock flag to stop the two handlers from feeding each
    ''' other.
    ''' </summary>
    Private Sub txt_Bestellzeichen_TextChanged(sender As Object, e As EventArgs) Handles txt_Bestellzeichen.TextChanged
        If getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann Or getBestellenBeiEnum(cmb_Datenbank.SelectedItem.ToString) = BestellenBeiBarsortiment.Könemann_Verlag Then
            If Not blnLockKOEBestellzeichen Then
                If (txt_Kunde.Text = "" Or txt_Bestellzeichen.Text.Contains(txt_Kunde.Text)) Then
                    blnLockKOEBestellzeichen = True
                    txt_Kunde.Text = txt_Bestellzeichen.Text
                    blnLockKOEBestellzeichen = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps a combo item text to the wholesaler enum, comparing case-insensitively because UCase is
    ''' applied to both sides. Texts matching none of the four SuchArt constants, such as "IBU
    ''' Direkteingabe", return -1.
    ''' </summary>
    Private Function getBestellenBeiEnum(name As String) As BestellenBeiBarsortiment
        Select Case UCase(name)
            Case UCase(SuchArt.DB_KOE)
                Return BestellenBeiBarsortiment.Könemann
            Case UCase(SuchArt.DB_KNV)
                Return BestellenBeiBarsortiment.KNV
            Case UCase(SuchArt.DB_Bratavan)
                Return BestellenBeiBarsortiment.Bratavan
            Case UCase(SuchArt.DB_UMBREIT)
                Return BestellenBeiBarsortiment.Umbreit
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Exports only after checkAllesVerarbeitet reports the batch as complete; the list handed to
    ''' clsExport comes from getListBaseArtikel.
    ''' </summary>
    Private Sub cmd_InWWS_Click(sender As Object, e As EventArgs) Handles cmd_InWWS.Click
        If checkAllesVerarbeitet() Then
            Dim export As New clsExport
            export.ExportListArtikel(getListBaseArtikel())
            objUtil.showPushInfo("Alle Artikel wurden in die Warenwirtschaft übertragen.", 5)
        End If
    End Sub

    ''' <summary>
    ''' Builds the export list from listArtikel while werteGeladen is true and returns Nothing
    ''' otherwise. Entries with no article object, or with both ISBN and EAN empty, are skipped.
    ''' </summary>
    Private Function getListBaseArtikel() As List(Of clsBaseArtikel)
        If werteGeladen Then
            Dim lstArtikel As New List(Of clsBaseArtikel)
            For i As Integer = 0 To listArtikel.Count - 1
                'Bei allen Artikeln, die nicht null sind und in die WWS übertragen werden müssen, werden die
                'Werte aus der zu übertragenden Menge von IBU_Stapel in das zugehörige clsVorbestellung Artikel mitgegeben
                'und als nicht markiert ausgezeichnet
                If Not listArtikel(i).artikel Is Nothing AndAlso (Not listArtikel(i).artikel.ISBN = "" _
                Or Not listArtikel(i).artikel.EAN = "") Then
                    ' The flag is set to True on the stored article before Clone is called, so it
                    ' is already set when the clone is made.
                    listArtikel(i).artikel.WarenkorbMarkiert = True
                    lstArtikel.Add(CType(listArtikel(i).artikel.Clone(), clsBaseArtikel))
                End If
            Next
            Return lstArtikel
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Saves the batch whenever the form closes. An exception from DatenSpeichern is caught and the
    ''' close still proceeds, since e.Cancel is never set.
    ''' </summary>
    Private Sub ISBNStapel_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            DatenSpeichern()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a customer from the text in txt_Kunde and fills the customer fields from the
    ''' result. objKundenAdresse is replaced only when the lookup returned data, but the text boxes
    ''' are overwritten from objKunde in every case.
    ''' </summary>
    Private Sub cmd_KundeSuchen_Click(sender As Object, e As EventArgs) Handles cmd_KundeSuchen.Click

        Dim objKunde As clsKundenAdresse = ObjectHandler.Extensions.Kundenverwaltung.KundeSuchen(txt_Kunde.Text, False)
        If objKunde.DatenVorhanden Then
            objKundenAdresse = objKunde
        End If
        txt_Kunde.Text = objKunde.KundennummerMitPräfix

        txt_KundenID.Text = objKunde.Kundennummer

        If objKunde.Suchname = "" Then
            ' Without a Suchname the order mark falls back to first and last name, cut to the
            ' box's MaxLength. Trim then removes the joining space left over when a name part is
            ' empty or when the cut ends on that space.
            txt_Bestellzeichen.Text = Trim(Strings.Left(objKunde.Vorname & " " & objKunde.Nachname, txt_Bestellzeichen.MaxLength))
        Else
            txt_Bestellzeichen.Text = Strings.Left(objKunde.Suchname, txt_Bestellzeichen.MaxLength)
        End If

        ' Note, phone and mobile are joined with " | "; for example, an empty note with phone
        ' "123" and mobile "456" gives "Telefon: 123 | Mobil: 456".
        Dim lstNotizen As String = ""
        If objKunde.Notiz <> "" Then
            lstNotizen = objKunde.Notiz
        End If
        If objKunde.Telefon <> "" Then
            ' IIf adds the separator only once something has been collected, so the text never
            ' starts with " | ".
            lstNotizen = lstNotizen & IIf(lstNotizen = "", "", " | ") & "Telefon: " & objKunde.Telefon
        End If

        If objKunde.Handynummer <> "" Then
            lstNotizen = lstNotizen & IIf(lstNotizen = "", "", " | ") & "Mobil: " & objKunde.Handynummer
        End If

        txt_Notiz.Text = lstNotizen

        txt_Notiz.Focus()
    End Sub

    ''' <summary>
    ''' Removes the customer link only after confirmation, clearing the ID, name, note and order
    ''' mark together. When no customer ID is linked, nothing is cleared and no prompt is shown.
    ''' </summary>
    Private Sub cmd_KundeWeg_Click(sender As Object, e As EventArgs) Handles cmd_KundeWeg.Click
        If txt_KundenID.Text <> "" Then
            If (objUtil.showMessageYesNo("Achtung, wenn Sie die Adressverknüfung entfernen, wird der Umsatz nicht dem Kunden zugewiesen.", "Kundenverknüpfung entfernen", "Kundenverknüpfung entfernen", "Kundenverknüpfung beibehalten", MessageBoxStyle.Standard) = DialogResult.Yes) Then
                txt_KundenID.Text = ""
                txt_Kunde.Text = ""
                txt_Notiz.Text = ""
                txt_Bestellzeichen.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the form only when isAllesVerarbeitet allows it.
    ''' </summary>
    Private Sub btn_close_Click(sender As Object, e As System.EventArgs)
        If Me.isAllesVerarbeitet Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes grid edits back into listArtikel and keeps the header boxes in step with the per-row
    ''' flags. Nothing happens until werteGeladen is set, and only rows whose Status text contains
    ''' strNichtGefundenText or strWurdeGeladenText are handled. e.RowIndex is used to index both
    ''' the grid and listArtikel, so the two must stay in the same order.
    ''' </summary>
    Private Sub grdArtikel_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellValueChanged
        If werteGeladen Then
            If grdArtikel.Rows(e.RowIndex).Cells("Status").Value.ToString.Contains(strNichtGefundenText) _
                Or grdArtikel.Rows(e.RowIndex).Cells("Status").Value.ToString.Contains(strWurdeGeladenText) Then
                'Bei der Menge darf nur noch die Vorgabeänderung gesetzt sein
                If e.ColumnIndex = grdArtikel.Columns("Menge").Index Then
                    listArtikel(e.RowIndex).artikel.MengeBestellen = CInt(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                End If

                If e.ColumnIndex = grdArtikel.Columns("Bestellzeichen").Index Then
                    listArtikel(e.RowIndex).artikel.Bestellkennzeichen = CStr(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                End If
                Dim strTMPISBN2 As String = ""
                If e.ColumnIndex = grdArtikel.Columns("ISBN").Index Then
                    Dim intOldIndex As Integer
                    Try
                        ' strTMPISBN holds the cell's number from before the edit. Both numbers
                        ' are compared without their last character, ignoring case, so a match
                        ' means only the final digit changed or nothing changed at all.
                        Dim strISBN1 = strTMPISBN.Remove(strTMPISBN.Length - 1)
                        Dim strISBN2 As String = CStr(grdArtikel.Rows(e.RowIndex).Cells("ISBN").Value.Remove(grdArtikel.Rows(e.RowIndex).Cells("ISBN").Value.Length - 1))
                        If String.Compare(strISBN1, strISBN2, True) = 0 Then
                            ' firstIsbnCheck stops the restore from looping. Writing strTMPISBN
                            ' back raises this event again, and that second pass, which still sees
                            ' equal prefixes, only sets the flag back to True.
                            If firstIsbnCheck Then
                                ' Thirteen characters or more is treated as an EAN and anything
                                ' shorter as an ISBN, which only affects the wording of the hint.
                                If grdArtikel.Rows(e.RowIndex).Cells("ISBN").Value.ToString.Length >= 13 Then
                                    objUtil.showPushInfo("Prüfziffer ist falsch oder die EAN ist identisch", 10)
                                Else
                                    objUtil.showPushInfo("Prüfziffer ist falsch oder die ISBN ist identisch", 10)
                                End If
                                firstIsbnCheck = False
                                grdArtikel.Rows(e.RowIndex).Cells("ISBN").Value = strTMPISBN
                                Exit Sub
                            Else
                                firstIsbnCheck = True
                            End If
                        Else
                            If Not grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value Is Nothing Then
                                strTMPISBN2 = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                                ' Nothing is re-entered when no previous number was recorded (""
                                ' or "FAIL") or when the value did not change.
                                If strTMPISBN = "FAIL" Or strTMPISBN = "" Then
                                    Exit Sub
                                Else
                                    If strTMPISBN = strTMPISBN2 Then
                                        Exit Sub
                                    End If
                                End If

                                Application.DoEvents()
                                If strTMPISBN2 <> "" Then
                                    txtISBN.Text = strTMPISBN2
                                    ' The selection is switched to the article's wholesaler so
                                    ' ArtikelEintragen looks the number up there, and it is
                                    ' restored afterwards. The indexes assume the combo box items
                                    ' are ordered Könemann, KNV, Umbreit, IBU Direkteingabe. Any
                                    ' other BestellenBei value, such as Bratavan, leaves the current
                                    ' selection in place.
                                    intOldIndex = cmb_Datenbank.SelectedIndex
                                    Select Case listArtikel(e.RowIndex).artikel.BestellenBei.ToString
                                        Case "Könemann"
                                            cmb_Datenbank.SelectedIndex = 0
                                        Case "KNV"
                                            cmb_Datenbank.SelectedIndex = 1
                                        Case "Umbreit"
                                            cmb_Datenbank.SelectedIndex = 2
                                        Case "IBU Direkteingabe"
                                            cmb_Datenbank.SelectedIndex = 3
                                    End Select
                                    ' The row is removed before ArtikelEintragen adds the article
                                    ' again, so the article is not listed twice. The original
                                    ' source selection is restored afterwards.
                                    grdArtikel.Rows.RemoveAt(e.RowIndex)
                                    ArtikelEintragen()
                                    cmb_Datenbank.SelectedIndex = intOldIndex
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        ' This is reached when either number is empty or missing, because
                        ' Remove(Length - 1) then throws; the previous number is written back into
                        ' the cell.
                        objUtil.showPushInfo("ISBN bitte nicht leer lassen.", 10)
                        grdArtikel.Rows(e.RowIndex).Cells("ISBN").Value = strTMPISBN
                    End Try
                End If

                ' Aufrufen für das Setzen der Verlagsbestellung (Vormerkung und Lagerbestellung)
                ' Änderung der Checkboxen über der grid view soll documentiert werden und zu allen Artikeln im Stapel
                ' weitergeben
                If Not noValueChanged Then
                ' A header box changes only when the edited row's new value makes it disagree with
                ' AllChecked. A ticked row that completes the column ticks the header, and an
                ' unticked row that breaks the column clears it. Both header checks use the edited
                ' cell's value, whichever of the two columns was edited.
                If e.ColumnIndex = grdArtikel.Columns("Vormerken").Index Or e.ColumnIndex = grdArtikel.Columns("Lagerbestellung").Index Then
                    ' Abfrage, ob alle in Stapelansicht/Bestellansicht manuell auf "Vormerken" gesetzt sind
                    ' Wenn noch nicht alle "Vormerken" haben, aber eine Rückmeldung, dass der Artikel
                    ' Vormerken anzukreuzen ist, soll das Kreuz oben gesetzt werden
                    ' Button-Kennzeichnung "Vormerkung" - Setzen
                    If AllChecked("Vormerken") And cbVorm.Checked = False And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                        ' ChangeAufrufen is False while a header box is changed here, and it is
                        ' set back to True once both checks are done.
                        ChangeAufrufen = False
                        cbVorm.Checked = True


                        ' Abfrage, ob alle in Stapelansicht/Bestellansicht _nicht_ "Vormerken" gesetzt sind
                        ' Wenn doch alle "Vormerken" haben, aber eine Rückmeldung, dass der Artikel
                        ' Vormerken nicht leer ist, soll das Kreuz oben wieder rausgenommen werden
                        ' Button-Kennzeichnung "Vormerkung" - Leeren
                    Else
                        If Not AllChecked("Vormerken") And cbVorm.Checked = True And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False Then
                            ChangeAufrufen = False
                            cbVorm.Checked = False
                        End If
                    End If

                    ' Abfrage, ob alle in Stapelansicht/Bestellansicht manuell auf "Lagerbestellung" gesetzt sind
                    ' Wenn noch nicht alle "Lagerbestellung" haben, aber eine Rückmeldung, dass der Artikel
                    ' Lagerbestellung anzukreuzen ist, soll das Kreuz oben gesetzt werden
                    ' Button-Kennzeichnung "Lagerbestellung" - Setzen
                    If AllChecked("Lagerbestellung") And cbLager.Checked = False And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                        ChangeAufrufen = False
                        cbLager.Checked = True


                        ' Abfrage, ob alle in Stapelansicht/Bestellansicht _nicht_ "Lagerbestellung" gesetzt sind
                        ' Wenn doch alle "Lagerbestellung" haben, aber eine Rückmeldung, dass der Artikel
                        ' Lagerbestellung nicht leer ist, soll das Kreuz oben wieder rausgenommen werden
                        ' Button-Kennzeichnung "Lagerbestellung" - Leeren
                    Else
                        If Not AllChecked("Lagerbestellung") And cbLager.Checked = True And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False Then
                            ChangeAufrufen = False
                            cbLager.Checked = False
                        End If
                    End If
                    ChangeAufrufen = True
                End If

                ' Applies the same completion and clearing rule to the publisher-order column and
                ' cbVerl.
                If e.ColumnIndex = grdArtikel.Columns("Verlagsbestellung").Index Then
                    If AllChecked("Verlagsbestellung") And cbVerl.Checked = False And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                        ChangeAufrufen = False
                        cbVerl.Checked = True
                    Else
                        If Not AllChecked("Verlagsbestellung") And cbVerl.Checked = True And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False Then
                            ChangeAufrufen = False
                            cbVerl.Checked = False
                        End If
                    End If
                    ChangeAufrufen = True
                End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tells whether every relevant row has the named column ticked, stopping at the first unticked
    ''' row. For Vormerken and Lagerbestellung, rows with BestellenBei IBU are skipped; for
    ''' Verlagsbestellung, only rows with BestellenBei KNV count. A cell counts as ticked if it
    ''' equals True or 1. When no row is relevant, the result stays at the default False.
    ''' </summary>
    Private Function AllChecked(ByVal cell As String) As Boolean
        Select Case cell
            Case "Vormerken"
                Dim back As String = 0

                Try
                    For i = 0 To grdArtikel.Rows.Count - 1
                        ' back records the row being read, so that if a cell read throws, the
                        ' catch can hand that row to whenException.
                        back = i
                        If listArtikel(i).artikel.BestellenBei <> BestellenBeiBarsortiment.IBU Then
                            If grdArtikel.Rows(i).Cells(cell).Value = True Or grdArtikel.Rows(i).Cells(cell).Value = 1 Then
                                AllChecked = True
                            Else
                                AllChecked = False
                                Exit Function
                            End If
                        End If
                    Next
                Catch ex As Exception
                    For i = 0 To grdArtikel.Rows.Count - 1
                        AllChecked = whenException("Verlagsbestellung", back, cell)
                    Next
                End Try

            Case "Lagerbestellung"
                ' Wie oben, nur für die Spalte Lagerbestellung
                Dim back As String = 0
                Try
                    For i = 0 To grdArtikel.Rows.Count - 1
                        back = i
                        If listArtikel(i).artikel.BestellenBei <> BestellenBeiBarsortiment.IBU Then
                            If grdArtikel.Rows(i).Cells(cell).Value = True Or grdArtikel.Rows(i).Cells(cell).Value = 1 Then
                                AllChecked = True
                            Else
                                AllChecked = False
                                Exit Function
                            End If
                        End If
                    Next
                Catch ex As Exception
                    AllChecked = whenException("Verlagsbestellung", back, cell)
                End Try

            Case "Verlagsbestellung"
                Dim back As String = 0
                Try
                    For i = 0 To grdArtikel.Rows.Count - 1
                        back = i
                        If listArtikel(i).artikel.BestellenBei = BestellenBeiBarsortiment.KNV Then
                            If grdArtikel.Rows(i).Cells(cell).Value = True Or grdArtikel.Rows(i).Cells(cell).Value = 1 Then
                                AllChecked = True
                            Else
                                AllChecked = False
                                Exit Function
                            End If
                        End If
                    Next
                Catch ex As Exception
                    AllChecked = whenException("Verlagsbestellung", back, cell)
                End Try
        End Select


    End Function

    ''' <summary>
    ''' Gives the fallback answer when a check-box cell could not be read. The source name comes
    ''' from cmb_EinheitsVerlag when a uniform publisher is selected, and from cmb_Datenbank
    ''' otherwise. Only when that name equals the expected name is the cell at row fail read again,
    ''' with True or 1 giving True.
    ''' </summary>
    Private Function whenException(ByVal columns As String, ByVal fail As Integer, ByVal cell As String) As Boolean
        'Catch statement for when the column are empty because of the request in the 
        '"Sonstige" Barsortiment, that not need to be prechosen in the checkbox.
        Dim selectedVlgNm As String
        If cbEinheitsverlag.Checked Then
            ' Einheitsverlag aus der ComboBox holen
            selectedVlgNm = cmb_EinheitsVerlag.Text
        Else
            ' Standard aus der ComboBox holen
            selectedVlgNm = cmb_Datenbank.Text
        End If
        Dim ExcptSort As String
        ' Every call in this file passes "Verlagsbestellung", so the comparison here is always
        ' against "KNV".
        If columns = "Verlagsbestellung" Then
            ExcptSort = "KNV"
        Else
            ExcptSort = "IBU Direktbestellung"
        End If
        If selectedVlgNm = ExcptSort Then
            ' Wenn die Einstellung bei KNV ist und die Verlagsbestellung berechtigt ist, zu bestellen
            If grdArtikel.Rows(fail).Cells(cell).Value = True Or grdArtikel.Rows(fail).Cells(cell).Value = 1 Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Once the form is first displayed, the header boxes are set from the rows' current values,
    ''' and erstesladen is cleared to mark the end of the initial load.
    ''' </summary>
    Private Sub ISBNStapel2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If AllChecked("Vormerken") Then
            cbVorm.Checked = True
        Else
            cbVorm.Checked = False
        End If
        If AllChecked("Lagerbestellung") Then
            cbLager.Checked = True
        Else
            cbLager.Checked = False
        End If
        If AllChecked("Verlagsbestellung") Then
            cbVerl.Checked = True
        Else
            cbVerl.Checked = False
        End If
        erstesladen = False
    End Sub

    ''' <summary>
    ''' Switches between one uniform publisher source and the normal database choice. Only one of
    ''' the two combo boxes is enabled at a time, the uniform one starting at its first item, and
    ''' the order-option boxes are recomputed for whichever combo box is active.
    ''' </summary>
    Private Sub cbEinheitsverlag_CheckedChanged(sender As Object, e As EventArgs) Handles cbEinheitsverlag.CheckedChanged
        If cbEinheitsverlag.Checked Then
            cmb_EinheitsVerlag.Enabled = True
            cmb_EinheitsVerlag.Text = cmb_EinheitsVerlag.Items(0)
            cmb_Datenbank.Enabled = False
            check_LagerBestellungVisible(cmb_EinheitsVerlag)
        ElseIf cbEinheitsverlag.Checked = False Then
            cmb_EinheitsVerlag.Enabled = False
            cmb_Datenbank.Enabled = True
            check_LagerBestellungVisible(cmb_Datenbank)
        End If
    End Sub

#End Region

End Class
