' Drives editing of article macros on the form: a header grid (grdMakro) and an element grid
' (grdMakroElemente), with context menus and buttons that call helpers. Clicking a row stores its
' keys in member fields (m_MakroHKZ, m_MakroNummer, m_ZeilenNummer, m_VKZ), so every later menu
' action works on the last clicked row. Each helper builds a fresh MakroBearbeitungWinform, copies
' those fields into it, calls one operation and reloads the affected grid. MakroBearbeitungsStatus
' runs a small state machine (Anlegen or Ansehen to Bearbeiten and back to Ansehen) in
' MakroBearbeitungsStatusSetzen, and the same status enables the editing menu items. New elements
' arrive by dropping an article ID as text on the element grid after FinderStart has opened the
' finder. Option Compare Text makes string comparisons such as Richtung = "Hoch" case-insensitive.
Option Compare Text

Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Projektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Utilities.Artikel_GlobalVar
Imports Quatero.Basis

Partial Public Class Artikel_MakroBearbeiten
    Inherits EvrovanForm

#Region "Popups Makro Kopf"

    Protected Sub popUp_Makro_Bearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakroBearbeiten()
    End Sub

    Protected Sub popUp_Makro_StapelLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Collapses the header grid to the top of grpStapellöschen minus 10, so the batch-delete
        ' fields shown next have room below it.
        grdMakro.Height = grdHöheBerechnen(True)
        FelderEinAusBlenden("Stapellöschen", True)
    End Sub


    Protected Sub popUp_Makro_Löschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakroLöschen(Nothing, Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Runs the state transition with the default Speichern = True, so in Anlegen or Bearbeiten the
    ''' header is written before the status changes.
    ''' </summary>
    Protected Sub popUp_Makro_Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakroBearbeitungsStatusSetzen()
    End Sub


    ''' <summary>
    ''' Asks for an image file and assigns it to the current macro. Clearing FileName before the
    ''' dialog keeps an earlier choice from being reused when the user cancels, so a cancelled
    ''' dialog assigns nothing.
    ''' </summary>
    Private Sub BildDazu()
        Dim makBearbeiten As New MakroBearbeitungWinform

        filedlgBildSuchen.Filter = "Bilder (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|Alle Dateien (*.*)|*.*"
        filedlgBildSuchen.FileName = ""
        filedlgBildSuchen.ShowDialog()

        Dim Bild As String = filedlgBildSuchen.FileName

        If Not UtilString.IsStringLeer(Bild) Then
            makBearbeiten.MakroHkz = m_MakroHKZ
            makBearbeiten.MakroNummer = m_MakroNummer
            makBearbeiten.BildDatei = Bild
            makBearbeiten.MakroBildZuweisen()
        End If
    End Sub

    Protected Sub popUp_Makro_BildDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BildDazu()
        ' The image display is refreshed even when no file was chosen.
        BildAnzeigen(True)
    End Sub


    ''' <summary>
    ''' Removes the image assignment from the macro given by m_MakroHKZ and m_MakroNummer.
    ''' </summary>
    Private Sub BildEntfernen()
        Dim makBearbeiten As New MakroBearbeitungWinform

        makBearbeiten.MakroHkz = m_MakroHKZ
        makBearbeiten.MakroNummer = m_MakroNummer
        makBearbeiten.MakroBildZuweisenAufheben()
    End Sub

    Protected Sub popUp_Makro_BildLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BildEntfernen()
    End Sub


    Protected Sub popUp_Makro_Kopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Proposes the next number by incrementing the highest MakroNummer among rows with HKZ
        ' '0000'. The user may overwrite it, and Cancel leaves the database unchanged.
        Dim NachMakroNr As String = Utilities.Artikel_GlobalVar.SqlConnector.DMax("MakroNummer", "ArtikelMakros", "HKZ='0000'")
        NachMakroNr = UtilString.IncString(NachMakroNr)

        Dim EingabeResult As IEvrovanEingabeBoxResult = Quatero.Basis.Forms.EvrovanEingabeBox.Show_ResultDetailed("Kopieren auf...: ", _
                                                                                                             "Bitte geben Sie die neue Makronummer an", _
                                                                                                             NachMakroNr)
        If EingabeResult.DialogResult = Windows.Forms.DialogResult.OK Then
            NachMakroNr = EingabeResult.ResultText
            Dim Makro As New Artikel_Makro_Verarbeiten(m_MakroHKZ, m_MakroNummer)
            ' The copy always goes to HKZ '0000', whatever the source macro's HKZ is. The header
            ' grid is then reloaded so the copy shows up.
            Makro.Kopieren(NachMakroNr, "0000")
            grdMakroSetzen()
        End If
    End Sub

#End Region

#Region "Grid Makro"

    Private Sub grdMakro_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdMakro.MouseClick

        ' A RowIndex of -1 means a header or empty area was hit, and then nothing happens.
        Dim rowindex As Integer = grdMakro.HitTest(e.X, e.Y).RowIndex

        If rowindex >= 0 Then

            grdMakro.Rows(rowindex).Selected = True
            ' Selecting the row and loading its keys before the menu opens lets the menu handlers
            ' act on the row under the mouse.
            MakroMeberVarSetzen()

            If e.Button = MouseButtons.Right Then

                Dim popUpKopf As New PopUp(Me)

                popUpKopf.AddItem("Anlegen", _
                                  AddressOf popUp_Makro_Anlegen_Click, True)
                popUpKopf.AddItem("Bearbeiten", _
                                  AddressOf popUp_Makro_Bearbeiten_Click, True)
                popUpKopf.AddItem("Kopieren", _
                                  AddressOf popUp_Makro_Kopieren_Click, True)
                popUpKopf.AddItem("Löschen", _
                                  AddressOf popUp_Makro_Löschen_Click, True)
                popUpKopf.AddItem("Stapel löschen", _
                                  AddressOf popUp_Makro_StapelLöschen_Click, True)
                ' Anlegen, Bearbeiten, Kopieren, Löschen and Stapel löschen are always enabled.
                ' Saving and the image items follow MakroBearbeitungsStatus.
                popUpKopf.AddItem("Speichern", _
                                  AddressOf popUp_Makro_Speichern_Click, MakroBearbeitungsStatus _
                                  )
                popUpKopf.AddItemSeperator()

                popUpKopf.AddItem("Bild zuweisen", _
                                  AddressOf popUp_Makro_BildDazu_Click, MakroBearbeitungsStatus _
                                  )
                popUpKopf.AddItem("Bild entfernen", _
                                  AddressOf popUp_Makro_BildLöschen_Click, MakroBearbeitungsStatus _
                                  )
                popUpKopf.Show()

            ElseIf e.Button = MouseButtons.Left Then

                If Not UtilString.IsStringLeer(grdMakro.SelectedRows(0).Cells("MakroNummer").Value) Then

                End If
            End If
        End If
    End Sub


#End Region

#Region "Grid Makro Detail"

    Private Sub grdMakroElemente_CellEndEdit(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles grdMakroElemente.CellEndEdit

        ' Only edits in the Steuerung column are handled. The text is upper-cased and then checked
        ' by AB_KennungStringCheck, which also receives m_VKZ.
        If grdMakroElemente.Columns(e.ColumnIndex).Name = "Steuerung" Then
            If Not UtilString.IsStringLeer(grdMakroElemente(e.ColumnIndex, e.RowIndex).Value) Then
                grdMakroElemente(e.ColumnIndex, e.RowIndex).Value = UCase(grdMakroElemente(e.ColumnIndex, e.RowIndex).Value)

                evrovanProjektauftrag.AB_KennungStringCheck(CStr(grdMakroElemente(e.ColumnIndex, e.RowIndex).Value), _
                                                         m_VKZ)

                ' The row's VKZ takes whatever m_VKZ holds after the check. An empty Steuerung
                ' resets VKZ to 0 instead.
                grdMakroElemente("VKZ", e.RowIndex).Value = m_VKZ
            Else
                grdMakroElemente("VKZ", e.RowIndex).Value = 0
            End If
            ' Element rows are saved right after each Steuerung edit, not only when the grid is
            ' left.
            MakroElementeSpeichern()
        End If
    End Sub

    Private Sub grdMakroElemente_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdMakroElemente.DragDrop
        ' The drop payload is the article ID as text. NZ falls back to 0 when it cannot supply a
        ' value, and that 0 is still passed on.
        Dim ID As Integer = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)

        MakroElementeAnlegen(ID)


    End Sub

    Private Sub grdMakroElement_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdMakroElemente.DragEnter
        ' Only text payloads are accepted, as a copy. Anything else shows the no-drop cursor, so
        ' DragDrop is not raised for it.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Opens the article finder under a wait cursor and tells the user to drag articles onto the
    ''' element grid. The actual insert happens later in grdMakroElemente_DragDrop, using the
    ''' ElementeBearbeitungsStatus and m_ZeilenNummer set before this call.
    ''' </summary>
    Private Sub FinderStart()
        Me.Cursor = Cursors.WaitCursor

        Dim bear As New Artikel_FormularControls
        bear.FinderÖffnen()

        Me.Cursor = Cursors.Default

        EvrovanMsgBox.Show("Bitte wählen Sie die gewünschten " & _
                        "Makroartikel aus und ziehen diese dann " & _
                        "mit der Maus (linke Maustaste gedrückt halten) " & _
                        "in den Artikelbildschirm des Makros - Drag & Drop", _
                        EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "Drag && Drop", _
                        "ArtikelMakro", "Artikel_Makro")
    End Sub

    ''' <summary>
    ''' Writes one dropped article into the current macro at m_ZeilenNummer. In any status except
    ''' Bearbeiten, the row number is first advanced and the rows are shifted to open a gap.
    ''' Example: with row 3 selected, m_ZeilenNummer becomes 4, row 4 onward moves down and the
    ''' article lands on 4. In Bearbeiten (Ersetzen) the selected row is overwritten in place.
    ''' </summary>
    Private Sub MakroElementeAnlegen(ByVal ArtikelID As Long)

        Dim makBearbeiten As New MakroBearbeitungWinform
        makBearbeiten.MakroNummer = m_MakroNummer
        makBearbeiten.MakroHkz = m_MakroHKZ
        makBearbeiten.ZeilenNummer = m_ZeilenNummer
        Dim Status As MakroStatus = ElementeBearbeitungsStatus


        ' No gap is opened in this case, so the article is written on row 1 itself.
        If m_ZeilenNummer = 1 AndAlso makBearbeiten.NurEineZeileDaUndKeineBestellNummer Then
            ' erste Zeile, das Makro ist ein Feinblech...
        ElseIf Status <> MakroStatus.Bearbeiten Then
            ' With m_ZeilenNummer 0 (no known row), nothing is shifted and the write uses row 0.
            If m_ZeilenNummer > 0 Then
                m_ZeilenNummer += 1
                makBearbeiten.ZeilenNummer = m_ZeilenNummer
                makBearbeiten.MakroElemente_Verschieben("Lücke", grdMakroElemente)
            End If
        End If

        Dim Hkz As String = ""
        Dim BestellNr As String = ""

        ' HKZ and BestellNr come from the Artikel table. ArtikelID is numeric, so the concatenated
        ' filter is a plain number comparison.
        Hkz = Daten.Artikel_SqlConnector.SqlConnector.DLookUp("HKZ", "Artikel", "Nummer=" & ArtikelID)
        BestellNr = Daten.Artikel_SqlConnector.SqlConnector.DLookUp("BestellNr", "Artikel", "Nummer=" & ArtikelID)

        makBearbeiten.Ident = ArtikelID
        makBearbeiten.Hkz = Hkz
        makBearbeiten.BestellNr = BestellNr
        makBearbeiten.MakroNummer = m_MakroNummer
        makBearbeiten.MakroHkz = m_MakroHKZ
        makBearbeiten.ZeilenNummer = m_ZeilenNummer

        ' The CType from MakroStatus to SchreibModus works through the underlying enum values, so
        ' both enums must keep matching numbers.
        makBearbeiten.MakroElemente_Schreiben(CType(Status, MakroBearbeitungWinform.SchreibModus))

        grdMakroElementeSetzen(False)
    End Sub

    ''' <summary>
    ''' Does nothing when no macro is selected. On success, the row number reported back by the
    ''' writer becomes the current row and only the element grid is reloaded. Otherwise the header
    ''' grid is reloaded.
    ''' </summary>
    Private Sub MakroElementeLöschen()
        If UtilString.IsStringLeer(m_MakroNummer) Then Exit Sub

        Dim makBearbeiten As New MakroBearbeitungWinform
        makBearbeiten.MakroNummer = m_MakroNummer
        makBearbeiten.MakroHkz = m_MakroHKZ
        makBearbeiten.ZeilenNummer = m_ZeilenNummer
        If makBearbeiten.MakroElementeLöschen Then
            m_ZeilenNummer = makBearbeiten.ZeilenNummer
            grdMakroElementeSetzen(False)
        Else
            grdMakroSetzen()
        End If
    End Sub

    Protected Sub popUp_Makro_Elemente_Anlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' NeuAngelegt is set by MakroKopfSchreiben after a new header is created. The first call
        ' after that clears it and starts the finder directly, with m_ZeilenNummer still 1. Later
        ' calls go through ArtikelDazu, which checks rights and picks the target row.
        If NeuAngelegt Then
            NeuAngelegt = False
        Else
            ArtikelDazu()
            Exit Sub
        End If
        ElementeBearbeitungsStatus = MakroStatus.Anlegen
        FinderStart()
    End Sub

    Protected Sub popUp_Makro_Elemente_Ersetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Bearbeiten makes the next drop overwrite the selected row instead of inserting.
        ElementeBearbeitungsStatus = MakroStatus.Bearbeiten
        FinderStart()
    End Sub

    Protected Sub popUp_Makro_Elemente_Löschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakroElementeLöschen()
    End Sub


    Protected Sub popUp_Makro_Elemente_Eigenschaften_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EigenschaftenSetzen()
    End Sub

    Protected Sub popUp_Makro_Elemente_Hoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZeilenVerschieben("Hoch")
    End Sub

    Protected Sub popUp_Makro_Elemente_Runter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZeilenVerschieben("Runter")
    End Sub


    Protected Sub popUp_Makro_Elemente_UGSEinlesen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim makBearbeiten As New MakroBearbeitungWinform
        makBearbeiten.MakroHkz = m_MakroHKZ
        makBearbeiten.MakroNummer = m_MakroNummer
        makBearbeiten.MakroBezeichnung01 = m_Bezeichnung01
        makBearbeiten.MakroBezeichnung02 = m_Bezeichnung02

        ' Along with the macro key and both descriptions, the current row is handed over. The
        ' element grid is reloaded afterwards to show what was read.
        makBearbeiten.ZeilenNummer = m_ZeilenNummer
        makBearbeiten.Makro_UGSDatenLesen()
        grdMakroElementeSetzen(False)
    End Sub

    Private Sub grdMakroElemente_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdMakroElemente.MouseClick

        Dim rowindex As Integer = grdMakroElemente.HitTest(e.X, e.Y).RowIndex

        If rowindex >= 0 Then
            ' ZeilenNummer and VKZ are each read only when that column exists, and empty cells
            ' become 0. The stored values feed the later menu actions and MakroElementeAnlegen.
            grdMakroElemente.Rows(rowindex).Selected = True

            If grdMakroElemente.Columns("ZeilenNummer") IsNot Nothing Then
                m_ZeilenNummer = UtilInt.NZ(grdMakroElemente.SelectedRows(0).Cells("ZeilenNummer").Value, 0)
            End If

            If grdMakroElemente.Columns("VKZ") IsNot Nothing Then
                m_VKZ = UtilInt.NZ(grdMakroElemente.SelectedRows(0).Cells("VKZ").Value, 0)
            End If

            If e.Button = MouseButtons.Right Then

                Dim popUpElement As New PopUp(Me)

                ' Every element menu item takes its enabled state from MakroBearbeitungsStatus, so
                ' the element grid can only be changed while the macro is in an editing status.
                popUpElement.AddItem("Anlegen", _
                                  AddressOf popUp_Makro_Elemente_Anlegen_Click, MakroBearbeitungsStatus _
                                  )
                popUpElement.AddItem("Ersetzen", _
                                  AddressOf popUp_Makro_Elemente_Ersetzen_Click, MakroBearbeitungsStatus _
                                  )
                popUpElement.AddItem("Löschen", _
                                  AddressOf popUp_Makro_Elemente_Löschen_Click, MakroBearbeitungsStatus _
                                  )
                popUpElement.AddItem("Position hoch", _
                                  AddressOf popUp_Makro_Elemente_Hoch_Click, MakroBearbeitungsStatus _
                                  )
                popUpElement.AddItem("Position runter", _
                                  AddressOf popUp_Makro_Elemente_Runter_Click, MakroBearbeitungsStatus _
                                  )
                popUpElement.AddItem("Steuerung", _
                                  AddressOf popUp_Makro_Elemente_Eigenschaften_Click, MakroBearbeitungsStatus _
                                  )
                popUpElement.AddItemSeperator()
                popUpElement.AddItem("UGS Datei einlesen", _
                                  AddressOf popUp_Makro_Elemente_UGSEinlesen_Click, MakroBearbeitungsStatus _
                                  )
                popUpElement.Show()

            ElseIf e.Button = MouseButtons.Left Then

            End If

            ' update properties grid
            EigenschaftenInFormAnzeigen()
        End If
    End Sub

#End Region

#Region "Button bzw. Menü"

    Private Sub MakroPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakroPlus.Click, MakroPlus_a.Click
        ' Creating a macro requires the Warenlogistik_Lagerführung right, like every other editing
        ' entry point here.
        If Not ZugriffRecht.Berechtigt( _
       ZugriffRecht.ZurgriffsRechtTyp.Warenlogistik_Lagerführung _
       ) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten")
            Exit Sub
        End If

        MakroAnlegen()

    End Sub

    ''' <summary>
    ''' Checks rights, chooses the row to insert after, sets Anlegen and starts the finder. A
    ''' selected grid row is used as is. Otherwise the highest Zeilennummer of this macro plus one
    ''' is used: rows 1 to 5 give 6, and an empty macro gives NZ 0 plus 1 = 1.
    ''' </summary>
    Private Sub ArtikelDazu()
        If Not ZugriffRecht.Berechtigt( _
       ZugriffRecht.ZurgriffsRechtTyp.Warenlogistik_Lagerführung _
       ) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten")
            Exit Sub
        End If

        If NeuAngelegt Then
            NeuAngelegt = False
        Else
            If grdMakroElemente.SelectedRows.Count > 0 Then
                m_ZeilenNummer = UtilInt.NZ(grdMakroElemente.SelectedRows(0).Cells("ZeilenNummer").Value, 0)
            Else
                ' Single quotes in HKZ and MakroNummer are doubled, so they stay inside the SQL
                ' string literals.
                m_ZeilenNummer = UtilInt.NZ(Daten.Artikel_SqlConnector.SqlConnector.DMax("Zeilennummer", "ArtikelMakros", "HKZ='" & Replace(m_MakroHKZ, "'", "''") & _
                                                                "' AND Makronummer='" & Replace(m_MakroNummer, "'", "''") & "'"), 0) + 1
            End If
        End If

        ElementeBearbeitungsStatus = MakroStatus.Anlegen
        FinderStart()


    End Sub

    Private Sub ArtikelPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtikelPlus.Click, ArtikelPlus_a.Click
        ArtikelDazu()
    End Sub


    Private Sub ArtikelMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtikelMinus.Click
        If Not ZugriffRecht.Berechtigt( _
        ZugriffRecht.ZurgriffsRechtTyp.Warenlogistik_Lagerführung _
        ) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten")
            Exit Sub
        End If
        MakroElementeLöschen()
    End Sub

    ''' <summary>
    ''' Moves the current element one step and keeps m_ZeilenNummer on the moved row, for example
    ''' row 4 "Hoch" becomes 3. A direction other than "Hoch" or "Runter" still goes to the mover
    ''' but leaves the row number unchanged.
    ''' </summary>
    Private Sub ZeilenVerschieben(ByVal Richtung As String)
        If Not UtilInt.NumLeer(m_ZeilenNummer) And Not UtilString.IsStringLeer(m_MakroNummer) Then
            Dim makBearbeiten As New MakroBearbeitungWinform
            makBearbeiten.MakroNummer = m_MakroNummer
            makBearbeiten.MakroHkz = m_MakroHKZ
            makBearbeiten.ZeilenNummer = m_ZeilenNummer
            makBearbeiten.MakroElemente_Verschieben(Richtung, grdMakroElemente)
            If Richtung = "Hoch" Then
                m_ZeilenNummer -= 1
            ElseIf Richtung = "Runter" Then
                m_ZeilenNummer += 1
            End If

            ' The element grid is reloaded with the new row number so the selection can follow the
            ' moved line.
            grdMakroElementeSetzen(False)
        Else
            EvrovanMsgBox.Show("Es wurde keine Makro oder Zeile selektiert")
            Return
        End If

    End Sub

    Private Sub ZeileHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZeilenVerschieben("Hoch")
    End Sub

    Private Sub ZeileRunter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ZeilenVerschieben("Runter")
    End Sub

#End Region

#Region "Allgemeine Funktion"

    Private Sub grdMakroElemente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMakroElemente.Leave
        ' Leaving the element grid stores the element rows, so grid edits are saved without an
        ' explicit save action.
        MakroElementeSpeichern()
    End Sub

    Private Sub grdMakro_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMakro.Leave
    End Sub


    ''' <summary>
    ''' Returns True only when a header was written. In Anlegen, HKZ is fixed to '0000' and the row
    ''' to 1. A failed MakroKopfAnlegen clears the number field and focuses it for another entry. In
    ''' Bearbeiten, the header is written under the current HKZ and True is returned without
    ''' checking a result. Other statuses return False.
    ''' </summary>
    Private Function MakroKopfSchreiben() As Boolean

        Dim MakKopfSchreiben As Boolean = False
        Dim makBearbeiten As New MakroBearbeitungWinform

        If Not UtilString.IsStringLeer(Neu_MakroNummer.Text) Then
            m_Bezeichnung01 = Neu_Bez01.Text
            m_Bezeichnung02 = Neu_Bez02.Text
            ' The member fields are taken from the input boxes before writing, so they hold the
            ' new values even if the write fails.
            m_MakroNummer = Neu_MakroNummer.Text
            makBearbeiten.MakroNummer = m_MakroNummer
            makBearbeiten.MakroBezeichnung01 = m_Bezeichnung01
            makBearbeiten.MakroBezeichnung02 = m_Bezeichnung02

            If MakroBearbeitungsStatus = MakroStatus.Anlegen Then
                makBearbeiten.MakroHkz = "0000"
                m_ZeilenNummer = 1
                makBearbeiten.ZeilenNummer = m_ZeilenNummer
                If makBearbeiten.MakroKopfAnlegen Then
                    MakKopfSchreiben = True
                    grdMakroSetzen()
                    NeuAngelegt = True
                Else
                    Neu_MakroNummer.Text = ""
                    Neu_MakroNummer.Focus()
                    Exit Function
                End If

            ElseIf MakroBearbeitungsStatus = MakroStatus.Bearbeiten Then
                makBearbeiten.MakroHkz = m_MakroHKZ
                makBearbeiten.MakroKopfBearbeiten()
                grdMakroSetzen()
                MakKopfSchreiben = True
            End If

        Else
            EvrovanMsgBox.Show("Bitte geben Sie eine gültige Makronummer ein")
            Neu_MakroNummer.Focus()
        End If

        Return MakKopfSchreiben

    End Function

    Private Function grdIsEingeklappt() As Boolean

        ' The element grid counts as collapsed when its height equals the collapsed value from
        ' grdHöheBerechnen_Elemente(True), so both formulas must stay identical.
        Return grdMakroElemente.Height = grpSteuerung.Top - grdMakro.Top - 55

    End Function

    ''' <summary>
    ''' Derives the element grid height from the layout. Example: grdMakro.Top 20 and
    ''' bNavArtikel.Top 500 give 435 expanded. grpSteuerung.Top 400 gives 325 collapsed.
    ''' </summary>
    Private Function grdHöheBerechnen_Elemente(Optional ByVal Eingeklappt As Boolean = False) As Long
        If Not Eingeklappt Then
            Return bNavArtikel.Top - grdMakro.Top - 45
        Else
            Return grpSteuerung.Top - grdMakro.Top - 55
        End If

    End Function


    ''' <summary>
    ''' Same scheme for the header grid. Expanded, it reaches MakroPlus.Top minus 25. Collapsed, it
    ''' stops 10 above grpStapellöschen, for example 300 - 20 - 10 = 270.
    ''' </summary>
    Private Function grdHöheBerechnen(Optional ByVal Eingeklappt As Boolean = False) As Long
        If Not Eingeklappt Then
            Return MakroPlus.Top - grdMakro.Top - 25
        Else
            Return grpStapellöschen.Top - grdMakro.Top - 10
        End If
    End Function

#End Region

#Region "EkBerechtigung"

    ''' <summary>
    ''' Registers the controls exempt from the form-wide enable switch: the Bearbeiten and MakroPlus
    ''' buttons plus the print, filter and price controls. This keeps viewing, creating and printing
    ''' possible while editing is disabled.
    ''' </summary>
    Private Sub ControlsNichtSperren()
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Bearbeiten)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(MakroPlus)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Tab_Drucken)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grpEingrenzung)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grpAusgabeArt)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grpVK)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(grpEkPreise)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnVorschau)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnDrucken)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cboVonMakro)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cboBisMakro)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxMulti)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(tbxStundenSatz)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(chkEkDrucken)

    End Sub

    ''' <summary>
    ''' Switches the form's controls. When enabling, the Makronummer column stays read-only and only
    ''' Steuerung and Menge are editable in the element grid. EkBerechtigung_Makro runs last in both
    ''' cases, so its settings take precedence.
    ''' </summary>
    Private Sub ControlsEnablen(ByVal ctrlsBearbeitenZulassen As Boolean)
        EvrovanFormContorlsEnabledOption.ControlsEnabled = ctrlsBearbeitenZulassen
        If ctrlsBearbeitenZulassen Then
            grdMakro.Columns("Makronummer").ReadOnly = True
            grdMakroElemente.SetColumnsReadOnly()

            grdMakroElemente.EvrovanDGVEditColumns = {"Steuerung", "Menge"}
        End If
        EkBerechtigung_Makro()
    End Sub

#End Region

#Region "Druckausgabe"
    Private Sub FormVorlage_TextWurdeGeaendert(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim VorlageRegStr As New Quatero.Basis.Registry.RegistryStr(Quatero.Basis.Registry.RegistrySection.FormVorlage)

        ' Without a chosen template, a message is shown and the previously stored template number
        ' is kept.
        If UtilInt.NumLeer(FormVorlage.evrovanVorlageNr) Then
            EvrovanMsgBox.Show("Es wurde keine Vorlage gewählt - Druckausgabe nicht möglich")
            Exit Sub
        Else
            ' The template number is kept in the registry under DruckVorlage_Makro, so it persists
            ' between sessions.
            VorlageRegStr.SaveSetting("DruckVorlage_Makro", FormVorlage.evrovanVorlageNr)
        End If
    End Sub

#End Region

#Region "Speichern"

    ''' <summary>
    ''' Advances the edit state one step per call. Speichern = False skips writing the header but
    ''' still moves to the next state.
    ''' </summary>
    Private Sub MakroBearbeitungsStatusSetzen(Optional ByVal Speichern As Boolean = True)
        Dim GibtZuSpeichern As Boolean = False

        Select Case MakroBearbeitungsStatus
            Case MakroStatus.Anlegen
                If Speichern Then
                    GibtZuSpeichern = MakroKopfSchreiben()
                Else
                    GibtZuSpeichern = True
                End If

                If GibtZuSpeichern Then
                    MakroBearbeitungsStatus = MakroStatus.Ansehen

                    ' The new macro's row is marked in the header grid before the user is asked to
                    ' enter articles.
                    SharedFunktionen.ZeileInGridMarkieren(grdMakro, "MakroNummer", m_MakroNummer)

                    Dim antwort As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Möchten Sie jetzt die Artikel des Makros erfassen", _
                                  EvrovanMsgBoxStyle.ButtonYesNo, "Artikel erfassen", "nicht erfassen", _
                                  "Makroartikel", "MakroArtikel", "Erfassen")


                    ' Yes puts the header in Bearbeiten and the elements in Anlegen before the
                    ' finder opens, so the next drop inserts into the new macro.
                    If antwort = EvrovanMsgBoxResult.EvrovanYes Then
                        MakroBearbeitungsStatus = MakroStatus.Bearbeiten
                        ElementeBearbeitungsStatus = MakroStatus.Anlegen
                        FinderStart()
                    End If

                End If


            Case MakroStatus.Ansehen
                ' From Ansehen the macro goes into editing. The button caption turns into
                ' Speichern, so the next click on it saves.
                Bearbeiten.Text = "Speichern"

                ' Makro bearbeiten
                MakroBearbeitungsStatus = MakroStatus.Bearbeiten
                ControlsEnablen(True)

            Case MakroStatus.Bearbeiten
                If Speichern Then
                    GibtZuSpeichern = MakroKopfSchreiben()
                Else
                    GibtZuSpeichern = True
                End If

                ' Only after a successful header write does the form return to Ansehen, disable
                ' editing and save the element rows. A failed write keeps the Bearbeiten state.
                If GibtZuSpeichern Then
                    Bearbeiten.Text = "Bearbeiten"
                    grpAnlegen.Text = "Makrodaten"

                    MakroBearbeitungsStatus = MakroStatus.Ansehen
                    ControlsEnablen(False)

                    MakroElementeSpeichern()
                End If
        End Select
    End Sub

    Private Sub Bearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bearbeiten.Click
        ' The same rights check guards both entering edit mode and saving.
        If Not ZugriffRecht.Berechtigt( _
        ZugriffRecht.ZurgriffsRechtTyp.Warenlogistik_Lagerführung _
        ) Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten")
            Exit Sub
        End If
        MakroBearbeitungsStatusSetzen()
    End Sub

#End Region

#Region "Müll"



    Private Sub MakroDropSetzen()
        ' liste für Elemente
        Dim formControl As New Artikel_FormularControls
        ' Both element combos are filled using the HKZ from VonHKZ.
        formControl.MakroComboSetzen(Me.cboVonMakroNummer, False, Me.VonHKZ.Text)

        formControl.MakroComboSetzen(Me.cboBisMakroNummer, False, Me.VonHKZ.Text)
    End Sub

    ''' <summary>
    ''' Fills the from and to macro combos used for printing, with the default options of
    ''' MakroComboSetzen.
    ''' </summary>
    Private Sub MakroComboLaden()
        ' liste für Makrodruck
        Dim formControl As New Artikel_FormularControls

        formControl.MakroComboSetzen(Me.cboVonMakro)
        formControl.MakroComboSetzen(Me.cboBisMakro)
    End Sub

    Private Sub FormVorlageSetzen()

        ' Output type 1 selects form number 3001 and shows the purchase price group. Type 2
        ' selects 1003 and hides it. Any other value changes nothing.
        If grpAusgabeArt.GetSelectedValue = 1 Then
            grpEkPreise.Visible = True
            FormVorlage.evrovanFormNummer = 3001
        ElseIf grpAusgabeArt.GetSelectedValue = 2 Then
            FormVorlage.evrovanFormNummer = 1003
            grpEkPreise.Visible = False
        End If

    End Sub

#End Region

End Class
