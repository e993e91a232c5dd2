' Handles the grid and input events of a form that collects articles by ISBN into a stack. Each
' row of grdArtikel matches the item at the same index in listArtikel, so grid edits are written
' into those items and row removals are mirrored into the list. DatenSpeichern writes the list to
' disk after each add, remove or clear. The summary checkboxes cbVorm, cbLager and cbVerl follow
' the matching columns through AllChecked, and ChangeAufrufen is held False while code sets them.
' Text and CSV imports feed each entry through txtISBN and ArtikelEintragen, as if it were typed,
' while werteGeladen is cleared.
#Region " Imports "

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO
Imports System
Imports Microsoft

Imports Quatero.Basis
Imports Quatero.Basis.Forms
#End Region

Partial Public Class ISBNStapel2
    Inherits LightForm


#Region " Events "

    ''' <summary>
    ''' Handles clicks on the checkbox and image columns. The grid is kept from toggling the
    ''' checkbox itself; the handler flips the cell value, copies it into the matching listArtikel
    ''' item and keeps the order types exclusive. Any exception, such as a row whose list item does
    ''' not exist yet, is shown as "Artikel wird noch geladen".
    ''' </summary>
    Private Sub grdArtikel_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdArtikel.CellContentClick

        If e.RowIndex >= 0 Then

            Try
                ' Column names are lower-cased first, so the Case labels match whatever casing the
                ' columns have.
                Select Case LCase(grdArtikel.Columns(e.ColumnIndex).Name)
                    Case "vormerken"
                        ' The current cell is made read-only so that the grid's own checkbox
                        ' toggle does not stack on top of the manual flip below.
                        grdArtikel.CurrentCell.ReadOnly = True
                        ' When bestellenbei returns "IBU" for the row's Status, the click changes
                        ' nothing.
                        If bestellenbei(grdArtikel.Rows(e.RowIndex).Cells("Status").Value) = "IBU" Then Exit Sub
                        grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not (grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        listArtikel(e.RowIndex).artikel.Vormerken = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                        grdArtikel.CurrentCell.ReadOnly = True
                        ' Vormerken and Verlagsbestellung exclude each other, so ticking Vormerken
                        ' clears the publisher order in the grid, in the list item and in its
                        ' summary checkbox.
                        If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                            grdArtikel.Rows(e.RowIndex).Cells("Verlagsbestellung").Value = False
                            listArtikel(e.RowIndex).artikel.Verlagsbestellung = False
                            cbVerl.Checked = False
                        End If
                        ' Brings the summary checkbox into line. With three rows of which two are
                        ' already ticked, ticking the third makes AllChecked true and sets cbVorm.
                        ' Unticking any row while cbVorm is checked clears it. In every other case
                        ' the header stays as it is and the handler leaves.
                        If AllChecked("Vormerken") And cbVorm.Checked = False And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                            ' ChangeAufrufen is held False while cbVorm is changed from code and
                            ' set True again afterwards, so anything that reads it during the
                            ' Checked change sees False.
                            ChangeAufrufen = False
                            cbVorm.Checked = True
                        ElseIf AllChecked("Vormerken") = False And cbVorm.Checked = True And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False Then
                            ChangeAufrufen = False
                            cbVorm.Checked = False
                        Else
                            Exit Sub
                        End If
                        ChangeAufrufen = True
                        grdArtikel.CurrentCell.ReadOnly = False
                        grdArtikel.Refresh()
                        Exit Sub
                    ' Same pattern as Vormerken. A stock order also clears Verlagsbestellung, but
                    ' it does not touch Vormerken.
                    Case "lagerbestellung"
                        grdArtikel.CurrentCell.ReadOnly = True
                        If bestellenbei(grdArtikel.Rows(e.RowIndex).Cells("Status").Value) = "IBU" Then Exit Sub
                        grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not (grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                        listArtikel(e.RowIndex).artikel.LagerBestellung = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
                        If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                            grdArtikel.Rows(e.RowIndex).Cells("Verlagsbestellung").Value = False
                            listArtikel(e.RowIndex).artikel.Verlagsbestellung = False
                            cbVerl.Checked = False
                        End If
                        If AllChecked("Lagerbestellung") And cbLager.Checked = False And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                            ChangeAufrufen = False
                            cbLager.Checked = True
                        ElseIf AllChecked("Lagerbestellung") = False And cbLager.Checked = True And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False Then
                            ChangeAufrufen = False
                            cbLager.Checked = False
                        Else
                            Exit Sub
                        End If
                        ChangeAufrufen = True
                        grdArtikel.CurrentCell.ReadOnly = False
                        grdArtikel.Refresh()
                        Exit Sub
                    Case "verlagsbestellung"
                        grdArtikel.CurrentCell.ReadOnly = True
                        ' A publisher order can be toggled only for articles whose GefundenBei is
                        ' KNV; for other sources the click does nothing.
                        If listArtikel(e.RowIndex).GefundenBei = RegisterDB.KNV Then
                            grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not (grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                            listArtikel(e.RowIndex).artikel.Verlagsbestellung = CBool(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                            grdArtikel.CurrentCell.ReadOnly = True
                            ' Ticking a publisher order clears both Vormerken and Lagerbestellung,
                            ' the reverse of the two cases above.
                            If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                                grdArtikel.Rows(e.RowIndex).Cells("Vormerken").Value = False
                                listArtikel(e.RowIndex).artikel.Vormerken = False
                                grdArtikel.Rows(e.RowIndex).Cells("Lagerbestellung").Value = False
                                listArtikel(e.RowIndex).artikel.LagerBestellung = False
                                cbLager.Checked = False
                                cbVorm.Checked = False
                            End If
                            If AllChecked("Verlagsbestellung") And cbVerl.Checked = False And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True Then
                                ChangeAufrufen = False
                                cbVerl.Checked = True
                            ElseIf AllChecked("Verlagsbestellung") = False And cbVerl.Checked = True And grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False Then
                                ChangeAufrufen = False
                                cbVerl.Checked = False
                            Else
                                Exit Sub
                            End If
                            ChangeAufrufen = True
                            grdArtikel.CurrentCell.ReadOnly = False
                            grdArtikel.Refresh()
                        End If
                    ' The Info cell holds an image, and the row's kind is told apart by comparing
                    ' its size with the resource images.
                    Case "info"

                        ' An image the size of the info resource marks a found article and opens
                        ' its detail window.
                        If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.size.Equals(My.Resources.info.Size) Then
                            Dim details As New ArtikelDetailNeu(listArtikel(e.RowIndex).artikel, New clsString, New clsUtils, mainform)
                            details.Einblenden()
                        ElseIf grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.size.Equals(My.Resources.Loeschen.Size) Then
                            grdArtikel.Rows.RemoveAt(e.RowIndex)
                        End If

                End Select
            Catch ex As Exception
                lbl_Info.Text = "Artikel wird noch geladen"
            End Try
        End If
    End Sub

    ''' <summary>
    ''' A right click on a data row opens a popup with one entry that starts the stock query. Rows
    ''' whose Status contains "nicht gefunden" get no menu.
    ''' </summary>
    Private Sub grdArtikel_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles grdArtikel.CellMouseDown

        If e.RowIndex >= 0 AndAlso e.Button = MouseButtons.Right Then

            Try
                If grdArtikel.Rows(e.RowIndex).Cells.Item("Status").Value.ToString.Contains("nicht gefunden") Then Exit Try
                Dim pop As New PopUp(Me)
                pop.AddItem("Bestandsabfrage starten", AddressOf checkBestaende)

                pop.Show()
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Uses the first selected row of the grid, not the row from the mouse event, to find the
    ''' article whose stock is shown.
    ''' </summary>
    Private Sub checkBestaende()
        objUtil.ShowArtikelBestaende(listArtikel(grdArtikel.SelectedRows(0).Index).artikel, ObjectHandler.MainForm)
    End Sub

    ''' <summary>
    ''' Keeps listArtikel in step with the grid. The guard stops removals during loading or a reload
    ''' from deleting list items.
    ''' </summary>
    Private Sub grdArtikel_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdArtikel.RowsRemoved

        If werteGeladen AndAlso Not blnDontKillOnReload Then
            listArtikel.RemoveAt(e.RowIndex)
            ShowRowCount()
            SetInfo("Eintrag wurde entfernt.")
            DatenSpeichern()
            ChangeAufrufen = False
            ' After a removal the remaining rows may all be ticked, so each header is set where
            ' AllChecked holds. An empty grid then clears all three headers.
            If AllChecked("Vormerken") = True Then cbVorm.Checked = True
            If AllChecked("Lagerbestellung") = True Then cbLager.Checked = True
            If AllChecked("Verlagsbestellung") = True Then cbVerl.Checked = True
            If grdArtikel.Rows.Count = 0 Then
                cbVorm.Checked = False
                cbLager.Checked = False
                cbVerl.Checked = False
            End If
            ChangeAufrufen = True
        End If

    End Sub

    ''' <summary>
    ''' Every added row updates the counters and saves the whole stack at once.
    ''' </summary>
    Private Sub grdArtikel_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles grdArtikel.RowsAdded
        ShowRowCount()
        DatenSpeichern()
    End Sub

    Private Sub SetInfo(ByVal Info As String)
        lbl_Info.Text = Info
    End Sub

    ''' <summary>
    ''' Counts found rows (info image) into g and not-found rows (Loeschen image) into i. Rows whose
    ''' Info value cannot be read are skipped by the per-row Try.
    ''' </summary>
    Private Sub ShowRowCount()
        Dim i As Integer = 0
        Dim g As Integer = 0

        For n As Integer = 0 To grdArtikel.Rows.Count - 1
            Try
                If grdArtikel.Rows(n).Cells("Info").Value.size.Equals(My.Resources.info.Size) Then

                    g += 1
                ElseIf grdArtikel.Rows(n).Cells("Info").Value.size.Equals(My.Resources.Loeschen.Size) Then

                    i += 1
                End If
            Catch ex As Exception
            End Try
        Next

        Try
            lbl_RowCountGefunden.Text = g
            lbl_RowCountNichtGefunden.Text = i

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in the ISBN box adds the entered article.
    ''' </summary>
    Private Sub txtISBN_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtISBN.KeyUp
        If e.KeyCode = Keys.Enter Then
            ArtikelEintragen()
        End If
    End Sub


    ''' <summary>
    ''' Recounts on every repaint, so the labels follow removals and additions without explicit
    ''' calls.
    ''' </summary>
    Private Sub grdArtikel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdArtikel.Paint
        ShowRowCount()
    End Sub

    ''' <summary>
    ''' Does nothing until werteGeladen is set. It empties both the grid and the list, then saves
    ''' the now empty stack.
    ''' </summary>
    Private Sub cmd_StapelLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_StapelLoeschen.Click
        If werteGeladen Then
            grdArtikel.Rows.Clear()
            listArtikel.Clear()
            DatenSpeichern()
        End If

    End Sub

    ''' <summary>
    ''' SOAP-serializes the whole listArtikel to the configured file. When the folder of that path
    ''' does not exist, nothing is written and an error message is shown.
    ''' </summary>
    Private Sub DatenSpeichern()
        If Directory.Exists(Path.GetDirectoryName(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadISBNStapel)) Then
            objxml.SoapSerialize(listArtikel, ObjectHandler.Grunddaten.Allgemein.SpeicherpfadISBNStapel, False)
        Else
            objUtil.showMessageOK("Beim Speichern des ISBN Stapels ist ein Fehler aufgetreten. Der Pfad ist nicht zugreifbar. Bitte kontrollieren Sie die Einstellungen", "Fehler beim Speichern")
        End If
    End Sub

    ''' <summary>
    ''' Switches tab navigation on or off for the five order-detail fields together.
    ''' </summary>
    Private Sub setTabstopActivity(ByVal value As Boolean)
        txt_Menge.TabStop = value
        txt_Bestellzeichen.TabStop = value
        txt_Abteilungskennzeichen.TabStop = value
        txt_Notiz.TabStop = value
        txt_Kunde.TabStop = value
    End Sub

    ''' <summary>
    ''' Resets the order-detail inputs to their defaults, quantity "1". Vormerken stays ticked when
    ''' the ImmerVormerken setting is on.
    ''' </summary>
    Private Sub BestelldatenLoeschen()
        txt_Menge.Text = "1"
        txt_Abteilungskennzeichen.Text = ""
        txt_Bestellzeichen.Text = ""
        txt_Kunde.Text = ""
        txt_Notiz.Text = ""
        If ObjectHandler.Grunddaten.SettingsOrder.ImmerVormerken = False Then check_Vormerken.Checked = False
        check_Verlagsbest.Checked = False
        check_Lagerbestellung.Checked = False
    End Sub

    ''' <summary>
    ''' Rejects non-numeric input by undoing the last change. IsNumeric is False for an empty
    ''' string, so clearing the box is undone as well. Numeric text with separators has them
    ''' stripped, so "2,5" becomes "25" and "1.000" becomes "1000", with the caret moved to the end.
    ''' </summary>
    Private Sub txt_Menge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Menge.TextChanged
        If Not IsNumeric(CType(sender, TextBox).Text) Then
            objUtil.showMessageOK("Es wurde ein falsches Zeichen eingetragen", "Fehler")
            CType(sender, TextBox).Undo()
        Else
            If txt_Menge.Text.Contains(",") Or txt_Menge.Text.Contains(".") Then

                txt_Menge.Text = txt_Menge.Text.ToString.Replace(",", "").Replace(".", "")
                txt_Menge.SelectionStart = txt_Menge.Text.Length
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty or zero quantity falls back to 1 when the box loses focus.
    ''' </summary>
    Private Sub txt_Menge_Leave(sender As Object, e As System.EventArgs) Handles txt_Menge.Leave
        If txt_Menge.Text = "" Or txt_Menge.Text = "0" Then
            txt_Menge.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Enter in any of the four handled detail boxes sends focus back to the ISBN box, ready for
    ''' the next scan.
    ''' </summary>
    Private Sub txt_Menge_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Menge.KeyUp, txt_Bestellzeichen.KeyUp, txt_Kunde.KeyUp, txt_Notiz.KeyUp
        If e.KeyCode = Keys.Enter Then
            txtISBN.Focus()
        ElseIf e.KeyCode = Keys.Tab And CType(sender, TextBox).Name = txt_Abteilungskennzeichen.Name Then
            txtISBN.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Wired to KeyDown, so Tab or Enter here returns focus to the ISBN box with the caret after
    ''' the existing text.
    ''' </summary>
    Private Sub txt_Abteilungskennzeichen_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_Abteilungskennzeichen.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            txtISBN.Focus()
            txtISBN.SelectionStart = txtISBN.Text.Length
        End If
    End Sub

    Private Sub grdArtikel_CellMouseEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellMouseEnter
        ' Tooltips are set only for the column at index 2. For titles found at Bratavan, a non-empty
        ' MeldeText takes precedence over the lookup table. Codes missing from a table leave the
        ' tooltip unchanged.
        If e.RowIndex >= 0 And e.ColumnIndex = 2 Then
            Try
                If grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value <> "" Then
                    Try
                        Select Case listArtikel(e.RowIndex).GefundenBei
                            Case RegisterDB.KNV
                                ' The cell value is the lookup key into the message-number table
                                ' of the source named by GefundenBei.
                                grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.KNV.Item(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                            Case RegisterDB.KOE
                                grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.KOE.Item(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                            Case RegisterDB.Umbreit
                                grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.Umbreit.Item(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                            Case RegisterDB.Bratavan
                                If listArtikel(e.RowIndex).artikel.MeldeText = "" Then
                                    grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = ObjectHandler.Meldenummern.Bratavan.Item(grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
                                Else
                                    grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = listArtikel(e.RowIndex).artikel.MeldeText
                                End If
                        End Select
                    Catch ex As Exception
                    End Try

                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' After a source is chosen, focus returns to the ISBN box, and the visibility of the
    ''' stock-order option is updated for the selection.
    ''' </summary>
    Private Sub cmb_Datenbank_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmb_Datenbank.SelectedIndexChanged
        txtISBN.Focus()
        txtISBN.SelectionStart = txtISBN.Text.Length
        check_LagerBestellungVisible(cmb_Datenbank)
    End Sub

    ''' <summary>
    ''' Keeps the cell's pre-edit value in strTMPISBN, or "FAIL" when it cannot be read as a string.
    ''' For the Bestellzeichen column the user can instead fill the cell from the address lookup.
    ''' </summary>
    Private Sub grdArtikel_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdArtikel.CellBeginEdit
        Try
            strTMPISBN = grdArtikel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        Catch ex As Exception
            strTMPISBN = "FAIL"
        End Try
        If e.ColumnIndex = grdArtikel.Columns("Bestellzeichen").Index Then
            Dim bereitsOffenfrage As Integer = objUtil.showMessageYesNo("Möchten sie die Adressverwaltung öffnen?",
                                                                    "Adressverwaltung öffnen", "Öffnen", "Manuelle Eingabe", MessageBoxStyle.Standard)
            If bereitsOffenfrage = Windows.Forms.DialogResult.Yes Then
                ' Searches with the current text of txt_Kunde. The found address is kept in
                ' objKundenAdresse only when it reports data.
                Dim kundenAdresse As clsKundenAdresse = ObjectHandler.Extensions.Kundenverwaltung.KundeSuchen(txt_Kunde.Text, False)
                If kundenAdresse.DatenVorhanden Then
                    objKundenAdresse = kundenAdresse
                End If
                ' Without a Suchname the cell gets "Vorname Nachname", cut to the field's
                ' MaxLength and trimmed. With MaxLength 10, a 4-letter first name and a 12-letter
                ' last name give 17 characters, cut to the first 10.
                If kundenAdresse.Suchname = "" Then
                    grdArtikel.Rows(e.RowIndex).Cells("Bestellzeichen").Value = Trim(Microsoft.VisualBasic.Left(kundenAdresse.Vorname & " " & kundenAdresse.Nachname, txt_Bestellzeichen.MaxLength))
                Else
                    grdArtikel.Rows(e.RowIndex).Cells("Bestellzeichen").Value = Microsoft.VisualBasic.Left(kundenAdresse.Suchname, txt_Bestellzeichen.MaxLength)
                End If
            ElseIf bereitsOffenfrage = Windows.Forms.DialogResult.Cancel Then
                grdArtikel.EndEdit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the current stack first, then clears werteGeladen for the import, so that removals and
    ''' Stapel löschen do not act on the list meanwhile. Cancel restores it here; the import
    ''' routines restore it in some of their no-data cases.
    ''' </summary>
    Private Sub cmd_TextDatei_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_TextDatei.Click
        DatenSpeichern()
        If werteGeladen Then 'Import soll erst nach dem Laden der Werte funktionieren
            werteGeladen = False

            Select Case objUtil.showMessageYesNo("Textimport (nur ISBN) oder CSV-Import (ISBN, Menge, ...) ?",
                                                                    "Welcher Importtyp", "Textimport starten", "CSV-Import starten", MessageBoxStyle.Standard)
                Case Windows.Forms.DialogResult.Yes
                    importTXT()

                Case Windows.Forms.DialogResult.No
                    importCSV()

                Case Windows.Forms.DialogResult.Cancel
                    werteGeladen = True

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Reads the chosen file and passes each line through txtISBN and ArtikelEintragen, as if it
    ''' were typed. Hyphens and CR/LF characters are removed first, so "12-34" becomes "1234". The
    ''' grid stays disabled during the loop, and a failing line is skipped.
    ''' </summary>
    Private Sub importTXT()
        Dim Dateiinhalt As String = ""
        Dim Isbnrow As String = ""
        Dim Isbnsplitted() As String
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            If File.Exists(OpenFileDialog1.FileName) Then
                Try
                    Dateiinhalt = objUtil.FileToString(Me.OpenFileDialog1.FileName)
                    If Trim(Dateiinhalt) <> "" Then
                        Isbnsplitted = Dateiinhalt.Split(vbCrLf)
                        For i As Integer = 0 To Isbnsplitted.Count - 1
                            Try
                                Isbnrow = Isbnsplitted(i).Replace("-", "").Replace(vbCr, "").Replace(vbCrLf, "").Replace(vbLf, "")
                                txtISBN.Text = Isbnrow
                                Me.grdArtikel.Enabled = False
                                ArtikelEintragen()
                                Isbnrow = ""
                            Catch ex As Exception
                                Isbnrow = ""
                            End Try

                        Next
                        ' The grid is enabled again only after the whole file has been processed.
                        Me.grdArtikel.Enabled = True
                    End If
                Catch ex As Exception

                End Try
            Else
                Me.werteGeladen = True
            End If
        End If
        ' The dialog's file name is cleared so that the next import does not start from the
        ' previous file.
        OpenFileDialog1.FileName = ""
    End Sub

    ''' <summary>
    ''' Gets rows of string fields from the ImportCSV dialog. Field 0 is the ISBN, field 1 the
    ''' quantity and field 2 the customer.
    ''' </summary>
    Private Sub importCSV()
        Dim fehlerListe As List(Of String)
        Dim ergebnisListe As List(Of List(Of String))

        Dim csvImportWindow As New ImportCSV(objUtil, "")
        csvImportWindow.ShowDialog()

        ergebnisListe = csvImportWindow.Result
        fehlerListe = New List(Of String)
        If Not ergebnisListe Is Nothing Then
            If ergebnisListe.Count > 0 Then
                For i As Integer = 0 To ergebnisListe.Count - 1
                    If Not ergebnisListe(i) Is Nothing Then
                        ' A row is added only when its quantity is numeric. For example, {"12-34",
                        ' "x", "K"} is not added, and "1234" goes to the error list.
                        If IsNumeric(ergebnisListe(i)(1)) Then
                            txtISBN.Text = ergebnisListe(i)(0).Replace("-", "").Replace(vbCr, "").Replace(vbCrLf, "").Replace(vbLf, "")
                            txt_Menge.Text = ergebnisListe(i)(1)
                            txt_Kunde.Text = ergebnisListe(i)(2)
                            ArtikelEintragen()
                        Else
                            fehlerListe.Add(ergebnisListe(i)(0).Replace("-", "").Replace(vbCr, "").Replace(vbCrLf, "").Replace(vbLf, ""))
                        End If
                        ' After each row the inputs are reset to an empty ISBN, quantity 1 and no
                        ' customer, so that values do not carry over to the next row.
                        txtISBN.Text = ""
                        txt_Menge.Text = "1"
                        txt_Kunde.Text = ""
                    End If
                Next
            Else
                werteGeladen = True
            End If
        End If
        ' All rejected ISBNs are reported together in one message, one per line.
        If fehlerListe.Count > 0 Then
            Dim meldung As String = "Folgende Titel konnten aufgrund falsche Mengenangaben nicht übernommen werden:"
            For i As Integer = 0 To fehlerListe.Count - 1
                meldung &= vbCrLf & "- " & fehlerListe(i)
            Next
            MsgBox(meldung)
        End If
    End Sub

    Private Sub ISBNStapel_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' Escape closes the form.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub grdArtikel_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdArtikel.KeyUp
        ' Ctrl+C with no other modifier copies the trimmed ISBN of the current row. An empty value
        ' leaves the clipboard unchanged, and errors such as a missing current row are ignored.
        If e.KeyCode = Keys.C And e.Modifiers = Keys.Control Then
            Try
                Dim isbn As String = Trim(grdArtikel.CurrentRow.Cells("ISBN").Value.ToString)
                If isbn <> "" Then
                    Clipboard.SetText(isbn)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
