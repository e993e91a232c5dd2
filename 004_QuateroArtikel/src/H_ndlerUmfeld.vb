' Manages the online supplier accounts of the selected dealer: the rows of table
' Händler_DatanormOnline, each holding a company number plus Datanorm and IDS customer number,
' user and password. Clicking a row in grdWebFirmen stores its ID in m_HändlerFirmenID and loads
' the record into the text boxes. The save, delete, test and paste routines then all work on the
' row named by that shared field. Clicking the dealer grid sets m_Hkz, which the purchase price
' calculation uses. Option Compare Text makes every string comparison in the file ignore case.
Option Compare Text

Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Daten.AllgemeinTabellen
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten.ArtikelTabellen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Breiten
Imports Quatero.Controls
Imports Quatero.Artikel.Daten.Preise
Imports Quatero.Basis
Imports Quatero.Lager
Imports Quatero.Artikel.Makrobearbeitung
Imports Quatero.Artikel.Makrobearbeitung.ImportVorgang
Imports Quatero.Basis.Dateien
Imports Quatero.Basis.Dokumentation
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Daten
Imports Quatero.Basis.Druckengine

Partial Public Class Artikel_Händler
    Inherits VorgabeForm

    Friend WithEvents tbxIDSKdName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxIDSKdNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxDatanormKdName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxDatanormKdNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cbxLokalerBenutzer As Quatero.Controls.EvrovanComboBox
    Friend WithEvents tbxFirmennummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirmenNummer As System.Windows.Forms.DataGridViewTextBoxColumn

    Private SqlRe_OnlineFirmen As SqlConnectResult

    Dim m_Hkz As String
    Dim m_HändlerFirmenID As Long


    Dim m_FirmenNummer As String
    ''' <summary>
    ''' Deletes the record whose ID is in m_HändlerFirmenID, not whatever row is read from the grid
    ''' at this moment. The user must confirm first, and the grid is reloaded afterwards.
    ''' MaskenModusSetzen(True) runs before the guards, so it takes effect even when nothing is
    ''' deleted.
    ''' </summary>
    Private Sub WebFirmaWegAusführen()
        MaskenModusSetzen(True)
        If grdWebFirmen.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If UtilInt.NumLeer(m_HändlerFirmenID) Then
            Exit Sub
        End If


        Select Case EvrovanMsgBox.Show("Soll die ausgewählte Firma aus der Liste gelöscht werden",
             EvrovanMsgBoxStyle.ButtonYesNo,
              "Löschen",
             "Abbrechen",
             "Datei aus Liste entfernen")
            Case EvrovanMsgBoxResult.EvrovanYes

                SqlConnector.RunSql("DELETE FROM Händler_DatanormOnline WHERE ID=" & m_HändlerFirmenID)
                GrdWebFirmenSetzen()
        End Select

    End Sub
    Private Sub WebFirmaWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebFirmaWeg.Click
        WebFirmaWegAusführen()
    End Sub

    ''' <summary>
    ''' EndEdit on the grid commits the cell being edited before the binding source ends its edit.
    ''' Without it, the last typed value would be missing from the table given to SaveChanges. Any
    ''' exception is shown in full text in a message box and not rethrown.
    ''' </summary>
    Private Sub grdWebFirmen_Speichern()

        Try

            grdWebFirmen.EndEdit()
            BS_WEBFirmen.DataSource = grdWebFirmen.DataSource
            BS_WEBFirmen.EndEdit()
            SqlRe_OnlineFirmen.DataTable = BS_WEBFirmen.DataSource
            SqlRe_OnlineFirmen.SaveChanges()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub CreatePopUpMenue_WebFirmen()
        Dim objPuM As PopUp

        objPuM = New PopUp(Me)
        objPuM.AddItem("Anlegen", AddressOf WebFirmaDazu_Click)
        objPuM.AddItem("Löschen", AddressOf WebFirmaWeg_Click)
        objPuM.AddItem("Speichern", AddressOf WebFirmaSpeichern_Click)

        objPuM.Show()
    End Sub
    ''' <summary>
    ''' Entering the dealer grid while in Bearbeiten state saves first, so pending edits are written
    ''' before another dealer can be selected.
    ''' </summary>
    Private Sub m_grdHändler_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_grdHändler.Enter
        If BearbeitungsStatus = ArtikelHändlerStatus.Bearbeiten Then

            Speichern()
        End If
    End Sub
    ''' <summary>
    ''' Clicks outside any row (RowIndex -1) are ignored. The web company ID is reset to 0 so that
    ''' an ID from the previous dealer's list is not reused. m_Hkz is read from the row that is
    ''' selected before the clicked row is marked as selected.
    ''' </summary>
    Private Sub m_grdHändler_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_grdHändler.MouseClick
        Dim intIndex As Integer

        intIndex = ctlHändlerGrid.grdHändler.HitTest(e.X, e.Y).RowIndex
        If intIndex < 0 Then
            Exit Sub
        End If
        m_HändlerFirmenID = 0
        m_Hkz = CStr(ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value)
        ctlHändlerGrid.grdHändler.Rows(intIndex).Selected = True

        If e.Button = MouseButtons.Right Then
            CreatePopUpMenue()
        ElseIf e.Button = MouseButtons.Left Then
            DatenInFormAnzeigen()
        End If

    End Sub


    Private Sub m_grdHändler_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_grdHändler.MouseDown
        DatenInFormAnzeigen()

    End Sub

    Private Sub m_grdHändler_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_grdHändler.SelectionChanged
        DatenInFormAnzeigen()

    End Sub


    ''' <summary>
    ''' Returns True only when both entries are equal. Under Option Compare Text the check ignores
    ''' case, so "Abc" and "abc" pass. On a mismatch, focus goes back to the first box.
    ''' </summary>
    Private Function PassWortCheck(ByVal tbxPW As EvrovanTextBox, ByVal tbxPW_Wieder As EvrovanTextBox) As Boolean
        Dim blnRW As Boolean

        If tbxPW.Text <> tbxPW_Wieder.Text Then
            EvrovanMsgBox.Show("Die Eingaben stimmen nicht überein - bitte wiederholen Sie die Eingabe",
                       EvrovanMsgBoxStyle.ButtonOKOnly)
            blnRW = False
            tbxPW.Focus()
        Else
            blnRW = True
        End If

        Return blnRW

    End Function

    Private Sub Passwort_IDS_Setzen()


        MaskenModusSetzen(True)

        tbxPasswort_IDS.Focus()

    End Sub

    Private Sub FirmenPasswortSetzen()

        MaskenModusSetzen(True)

        tbxPasswort.Focus()

    End Sub


    ''' <summary>
    ''' Writes the IDS customer number and user first; if that fails, it stops before the password
    ''' is touched. The password is written in a separate update and then read back. Only an exact
    ''' match with the text box counts as success and refreshes the grid.
    ''' </summary>
    Private Sub IDSZugangSpeichern()
        Dim blnRW As Boolean
        Dim BS As SqlShortUpdate

        blnRW = WebDatenAusFormSpeichern("IDS")
        If blnRW = False Then
            Exit Sub
        End If
        BS = New SqlShortUpdate("Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)
        BS.AddFeldWithValue("Passwort_IDS", tbxPasswort_IDS.Text)
        BS.Execute()

        If UtilString.NZ(SqlConnector.DLookUp("Passwort_IDS", "Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)) = tbxPasswort_IDS.Text Then
            GrdWebFirmenSetzen()
        Else
            EvrovanMsgBox.Show("Passwort konnte nicht gesetzt werden. Bitte wiederholen Sie die Eingabe", EvrovanMsgBoxStyle.ButtonOKOnly)
            tbxPasswort_IDS.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Runs the full IDS test, which also saves the IDS access data at its end.
    ''' </summary>
    Private Sub Passwort_IDSSetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passwort_IDSSetzen.Click
        IDSZugangTest()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same sequence as the IDS save, for the Datanorm fields Benutzer, KundenNummer and Passwort.
    ''' </summary>
    Private Sub DatanormZugangSpeichern()
        Dim blnRW As Boolean
        Dim BS As SqlShortUpdate

        blnRW = WebDatenAusFormSpeichern("DATANORM")
        If blnRW = False Then
            Exit Sub
        End If
        BS = New SqlShortUpdate("Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)
        BS.AddFeldWithValue("Passwort", tbxPasswort.Text)
        BS.Execute()

        If UtilString.NZ(SqlConnector.DLookUp("Passwort", "Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)) = tbxPasswort.Text Then
            GrdWebFirmenSetzen()
        Else
            EvrovanMsgBox.Show("Passwort konnte nicht gesetzt werden. Bitte wiederholen Sie die Eingabe", EvrovanMsgBoxStyle.ButtonOKOnly)
            tbxPasswort.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The ID is taken from the selected grid row only when the field is still empty. After the
    ''' password check, it is tested again, because a row with no ID gives 0.
    ''' </summary>
    Private Sub PasswortSetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If IsStringLeer(grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value) Then

            EvrovanMsgBox.Show("Daten unvollständig - Firmennummer wurde nicht angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If


        If Basis.Datentypen.UtilInt.NumLeer(m_HändlerFirmenID) Then
            m_HändlerFirmenID = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("colID").Value, 0)

        End If

        If PassWortCheck(tbxPasswort, tbxPasswortWieder) = False Then
            Exit Sub
        End If
        If Basis.Datentypen.UtilInt.NumLeer(m_HändlerFirmenID) Then
            Exit Sub
        End If

        DatanormZugangSpeichern()

    End Sub
    ''' <summary>
    ''' Art selects which pair of columns is written: "DATANORM" writes Benutzer/KundenNummer and
    ''' "IDS" writes KundenNummer_IDS/Benutzer_IDS. Both values must be filled in. Any other Art, or
    ''' an empty ID, returns False without writing anything. Passwords are not written here; callers
    ''' update them separately.
    ''' </summary>
    Private Function WebDatenAusFormSpeichern(ByVal Art As String) As Boolean
        Dim BS As SqlShortUpdate

        If Basis.Datentypen.UtilInt.NumLeer(m_HändlerFirmenID) Then
            Return False
        End If

        BS = New SqlShortUpdate("Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)
        If Art = "DATANORM" Then
            If IsStringLeer(tbxDatanormKdNr.Text) OrElse IsStringLeer(tbxDatanormKdName.Text) Then
                EvrovanMsgBox.Show("Datanorm Kundennummer / Benutzername nicht angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
                Return False
            End If
            BS.AddFeldWithValue("Benutzer", UtilString.NZ(tbxDatanormKdName.Text))
            BS.AddFeldWithValue("KundenNummer", UtilString.NZ(tbxDatanormKdNr.Text))

        ElseIf Art = "IDS" Then
            If IsStringLeer(tbxIDSKdNr.Text) OrElse IsStringLeer(tbxIDSKdName.Text) Then
                EvrovanMsgBox.Show("IDS Kundennummer / Benutzername nicht angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
                Return False
            End If
            BS.AddFeldWithValue("KundenNummer_IDS", UtilString.NZ(tbxIDSKdNr.Text))
            BS.AddFeldWithValue("Benutzer_IDS", UtilString.NZ(tbxIDSKdName.Text))
        Else
            MsgBox("Art nicht definiert")
            Return False
        End If

        BS.Execute()



        Return True
    End Function
    ''' <summary>
    ''' With AuchNummer set to False, the company number stays and every other field is cleared.
    ''' </summary>
    Private Sub WebDatenAnzeigeLöschen(Optional ByVal AuchNummer As Boolean = True)

        If AuchNummer Then
            tbxFirmennummer.Text = ""
        End If

        tbxBezeichnung.Text = ""

        cbxLokalerBenutzer.Text = ""
        tbxDatanormKdNr.Text = ""
        tbxDatanormKdName.Text = ""
        tbxPasswort.Text = ""
        tbxPasswortWieder.Text = ""

        tbxPasswort_IDS.Text = ""
        tbxPasswort_IDSWieder.Text = ""

        tbxIDSKdNr.Text = ""
        tbxIDSKdName.Text = ""

    End Sub
    ''' <summary>
    ''' The form is cleared first, so an ID with no matching row leaves empty fields. Each stored
    ''' password is also copied into its repeat box, so PassWortCheck passes without the user typing
    ''' it again.
    ''' </summary>
    Private Sub WebDatenInFormAnzeigen()
        Dim dt As DataTable
        Dim rw As DataRow

        WebDatenAnzeigeLöschen()
        dt = SqlConnector.GetData("SELECT * FROM Händler_DatanormOnline WHERE ID=" & UtilInt.NZ(m_HändlerFirmenID))
        If dt.Rows.Count > 0 Then
            rw = dt.Rows(0)
            tbxFirmennummer.Text = UtilString.NZ(rw("Firmennummer"), "")
            tbxBezeichnung.Text = UtilString.NZ(rw("FirmenBez"), "")

            cbxLokalerBenutzer.SelectedValue = UtilString.NZ(rw("Evrovan_Benutzer"), "")


            tbxDatanormKdNr.Text = UtilString.NZ(rw("KundenNummer"), "")
            tbxDatanormKdName.Text = UtilString.NZ(rw("Benutzer"), "")
            tbxPasswort.Text = ""
            tbxPasswortWieder.Text = ""
            tbxPasswort_IDS.Text = ""
            tbxPasswort_IDSWieder.Text = ""
            tbxIDSKdNr.Text = UtilString.NZ(rw("KundenNummer_IDS"), "")
            tbxIDSKdName.Text = UtilString.NZ(rw("Benutzer_IDS"), "")

            tbxPasswort.Text = UtilString.NZ(rw("Passwort"))
            tbxPasswortWieder.Text = tbxPasswort.Text

            tbxPasswort_IDS.Text = UtilString.NZ(rw("Passwort_IDS"))
            tbxPasswort_IDSWieder.Text = tbxPasswort_IDS.Text

        End If


    End Sub

    ''' <summary>
    ''' Holds the access data copied by "Zugangsdaten kopieren". It stays Nothing until the first
    ''' copy, and the paste menu item is only offered once it is set.
    ''' </summary>
    Private objColZugangsdatenSpeicher As Collection

    ''' <summary>
    ''' Loads the record only while the first grid row is selected. Selecting other rows by mouse is
    ''' handled in grdWebFirmen_MouseClick.
    ''' </summary>
    Private Sub grdWebFirmen_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWebFirmen.RowEnter

        If grdWebFirmen.Rows(0).Selected = True Then
            m_HändlerFirmenID = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("colID").Value, 0)
            WebDatenInFormAnzeigen()

        End If
    End Sub

    Private Sub popUp_WebFirmenDazu_click(ByVal sender As Object, ByVal e As System.EventArgs)
        WebFirmenDazuAusführen()

    End Sub

    Private Sub popUp_WebFirmenWeg_click(ByVal sender As Object, ByVal e As EventArgs)
        WebFirmaWegAusführen()
    End Sub

    Private Sub popUp_WebPasswort_click(ByVal sender As Object, ByVal e As EventArgs)
        FirmenPasswortSetzen()
    End Sub
    Private Sub popUp_WebPasswort_IDS_click(ByVal sender As Object, ByVal e As EventArgs)
        Passwort_IDS_Setzen()
    End Sub
    Private Sub popUp_DatanormZugangTest_click(ByVal sender As Object, ByVal e As EventArgs)
        DatanormZugangTest()
    End Sub

    Private Sub popUp_IDSZugangTest_click(ByVal sender As Object, ByVal e As EventArgs)
        IDSZugangTest()
    End Sub

    ''' <summary>
    ''' Values are stored under the names of their text boxes. The repeat password boxes are not
    ''' stored, because pasting fills them from the same keys as the passwords.
    ''' </summary>
    Private Sub popUp_ZugangsdatenKopieren_Click(ByVal sender As Object, ByVal e As EventArgs)
        objColZugangsdatenSpeicher = New Collection()
        objColZugangsdatenSpeicher.Add(tbxDatanormKdNr.Text, "tbxDatanormKdNr")
        objColZugangsdatenSpeicher.Add(tbxDatanormKdName.Text, "tbxDatanormKdName")
        objColZugangsdatenSpeicher.Add(tbxPasswort.Text, "tbxPasswort")
        objColZugangsdatenSpeicher.Add(tbxIDSKdNr.Text, "tbxIDSKdNr")
        objColZugangsdatenSpeicher.Add(tbxIDSKdName.Text, "tbxIDSKdName")
        objColZugangsdatenSpeicher.Add(tbxPasswort_IDS.Text, "tbxPasswort_IDS")

    End Sub
    ''' <summary>
    ''' Fills the form from the copied values and writes them at once to the record in
    ''' m_HändlerFirmenID. For a right-click paste, that is the row just clicked. The customer data
    ''' of each type is written before its password, each in its own update.
    ''' </summary>
    Private Sub popUp_ZugangsdatenEinfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim BS As SqlShortUpdate

        If objColZugangsdatenSpeicher Is Nothing Then
            Return
        End If

        tbxDatanormKdNr.Text = objColZugangsdatenSpeicher("tbxDatanormKdNr")
        tbxDatanormKdName.Text = objColZugangsdatenSpeicher("tbxDatanormKdName")
        tbxPasswort.Text = objColZugangsdatenSpeicher("tbxPasswort")
        tbxPasswortWieder.Text = objColZugangsdatenSpeicher("tbxPasswort")
        tbxIDSKdNr.Text = objColZugangsdatenSpeicher("tbxIDSKdNr")
        tbxIDSKdName.Text = objColZugangsdatenSpeicher("tbxIDSKdName")
        tbxPasswort_IDS.Text = objColZugangsdatenSpeicher("tbxPasswort_IDS")
        tbxPasswort_IDSWieder.Text = objColZugangsdatenSpeicher("tbxPasswort_IDS")

        WebDatenAusFormSpeichern("IDS")
        BS = New SqlShortUpdate("Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)
        BS.AddFeldWithValue("Passwort_IDS", tbxPasswort_IDS.Text)
        BS.Execute()

        WebDatenAusFormSpeichern("DATANORM")
        BS = New SqlShortUpdate("Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)
        BS.AddFeldWithValue("Passwort", tbxPasswort.Text)
        BS.Execute()

    End Sub

    ''' <summary>
    ''' Without a selected row, both fields keep their previous values. Empty cells give ID 0 and an
    ''' empty company number.
    ''' </summary>
    Private Sub GridDatenLesen()
        If grdWebFirmen.SelectedRows.Count <= 0 Then
            Return
        End If
        m_HändlerFirmenID = UtilInt.NZ(grdWebFirmen.SelectedRows(0).Cells("colID").Value, 0)
        m_FirmenNummer = UtilString.NZ(grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value, "")

    End Sub
    ''' <summary>
    ''' The clicked row is selected and loaded before the menu opens, so every menu action works on
    ''' that row. Anlegen and Löschen receive a flag that is False in Ansehen state. The paste item
    ''' is only added after something has been copied.
    ''' </summary>
    Private Sub grdWebFirmen_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdWebFirmen.MouseClick
        Dim objPuM As PopUp

        Dim intIndex As Integer = grdWebFirmen.HitTest(e.X, e.Y).RowIndex

        If intIndex < 0 Then
            Exit Sub
        End If
        grdWebFirmen.Rows(intIndex).Selected = True
        GridDatenLesen()
        WebDatenInFormAnzeigen()

        If e.Button = MouseButtons.Right Then
            objPuM = New PopUp(Me)
            objPuM.AddItem("Anlegen", AddressOf popUp_WebFirmenDazu_click, BearbeitungsStatus <> ArtikelHändlerStatus.Ansehen)

            objPuM.AddItem("Löschen", AddressOf popUp_WebFirmenWeg_click, BearbeitungsStatus <> ArtikelHändlerStatus.Ansehen)

            objPuM.AddItemSeperator()

            objPuM.AddItem("Datanorm Zugang testen", AddressOf popUp_DatanormZugangTest_click)
            objPuM.AddItem("IDS Zugang testen", AddressOf popUp_IDSZugangTest_click)

            objPuM.AddItemSeperator()
            objPuM.AddItem("Zugangsdaten kopieren", AddressOf popUp_ZugangsdatenKopieren_Click)
            If objColZugangsdatenSpeicher IsNot Nothing Then
                objPuM.AddItem("Zugangsdaten einfügen", AddressOf popUp_ZugangsdatenEinfügen_Click)

            End If
            objPuM.Show()

        End If
    End Sub

    Private Sub grdWebFirmen_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWebFirmen.CellContentClick, grdWebFirmen.CellClick
    End Sub

    ''' <summary>
    ''' Runs the purchase price calculation for the dealer's HKZ, then counts that dealer's articles
    ''' with EK&lt;&gt;0. Single quotes in the HKZ are doubled for the SQL filter, e.g. O'K becomes
    ''' O''K. The count covers every article of the HKZ with a nonzero EK, not only those changed by
    ''' this run.
    ''' </summary>
    Private Sub btnEkBerechnen_Click(sender As Object, e As EventArgs) Handles btnEkBerechnen.Click
        Dim objPrWartung As Wartung
        Dim lngCount As Long

        Cursor = Cursors.WaitCursor
        objPrWartung = New Wartung()
        objPrWartung.HKZ = m_Hkz
        objPrWartung.EkPreiseRechnen()

        lngCount = CLng(UtilInt.NZ(SqlConnector.DCount("Nummer", "Artikel", "HKZ='" & Replace(m_Hkz, "'", "''") & "' AND EK<>0"), 0))
        EvrovanMsgBox.Show(lngCount.ToString & " wurden berechnet", EvrovanMsgBoxStyle.ButtonOKOnly)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Repaints the form so that both panels are redrawn at the new splitter position.
    ''' </summary>
    Private Sub HauptContainer_SplitterMoved(sender As Object, e As System.Windows.Forms.SplitterEventArgs) Handles HauptContainer.SplitterMoved
        Refresh()

    End Sub

    ''' <summary>
    ''' Checks run in this order: selection, matching passwords, ID, company number, IDS customer
    ''' number and user. The first failure shows a message and stops. The company number cell is
    ''' converted with CLng, so it must hold a number. IDSZugangSpeichern runs after the result
    ''' message, whether the test passed or not.
    ''' </summary>
    Private Sub IDSZugangTest()
        Dim objDateienGrid As EvrovanDatanormDateienGridView
        Dim strPasswort As String

        objDateienGrid = New EvrovanDatanormDateienGridView()
        If grdWebFirmen.SelectedRows.Count <= 0 Then
            EvrovanMsgBox.Show("Bitte wählen Sie durch anklicken die Firma aus, für die Sie IDS Zugangsdaten eingeben möchten", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        m_HändlerFirmenID = CLng(grdWebFirmen.SelectedRows(0).Cells("colID").Value)

        If PassWortCheck(tbxPasswort_IDS, tbxPasswort_IDSWieder) = False Then
            Exit Sub
        End If
        If Basis.Datentypen.UtilInt.NumLeer(m_HändlerFirmenID) Then
            Exit Sub
        End If

        If IsStringLeer(grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value) Then
            EvrovanMsgBox.Show("Daten unvollständig - Firmennummer wurde nicht angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        If IsStringLeer(tbxIDSKdNr.Text) Then
            EvrovanMsgBox.Show("Daten unvollständig - Kundennummer wurde nicht angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        If IsStringLeer(tbxIDSKdName.Text) Then
            EvrovanMsgBox.Show("Daten unvollständig - Benutzer wurde nicht angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        strPasswort = UtilString.NZ(tbxPasswort_IDS.Text)

        If Datanorm.OnlineZugangTesten(CLng(grdWebFirmen.SelectedRows(0).Cells("colFirmenNummer").Value),
                                       tbxIDSKdNr.Text,
                                       tbxIDSKdName.Text,
                                       strPasswort,
                                       Datanorm.OnlineZungangsArt.IDS) = False Then
            EvrovanMsgBox.Show("Test fehlgeschlagen - Es konnten keine Daten empfangen werden", EvrovanMsgBoxStyle.PictureCritical)
        Else
            EvrovanMsgBox.Show("Test erfolgreich - IDS Warenkorb ist jetzt online. Einstellungen werden gespeichert", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

        IDSZugangSpeichern()

    End Sub
End Class
