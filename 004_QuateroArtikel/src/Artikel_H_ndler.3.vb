' Maintains dealer records in the Händler table and their linked online firms in
' Händler_DatanormOnline. A dealer picked in ctlHändlerGrid is loaded by DatenInFormAnzeigen into
' SqlRe and BS, and FelderBinden ties the controls to BS once. The edit button switches modes
' through MaskenModusSetzen, and leaving edit mode always runs Speichern, which writes the firm
' row and then the bound table. m_Hkz, m_HändlerFirmenID, m_FirmenNummer and BearbeitungsStatus
' are shared across the handlers and decide which dealer, firm row and mode the next step acts on.
' Option Compare Text makes string comparisons in this file case-insensitive, including the
' button-caption checks.
Option Compare Text

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein

Partial Public Class Artikel_Händler
    Inherits VorgabeForm

#Region "Eingabe/Ausgabe Daten"
    ''' <summary>
    ''' Binds every input control to a column of BS, and only on the first call, guarded by
    ''' FelderGebunden, because adding a second binding for the same property would throw. Checkbox
    ''' fields bind CheckState with formatting enabled, so the database values are converted to
    ''' check states. Any error is shown in a message box and binding stops at the failing control.
    ''' </summary>
    Private Sub FelderBinden()
        Try
            If FelderGebunden = False Then
                '=== Combobox wählen bereitstellen
                cboSetzen()
                Nummer.DataBindings.Add("Text", BS, "Nummer")
                HKZ_Name.DataBindings.Add("Text", BS, "Name")
                ' KundenNummer is shown only while its binding is added and is hidden again
                ' straight away; it carries the supplier address number shown by
                ' HändlerNameAnzeigen.
                KundenNummer.Visible = True
                KundenNummer.DataBindings.Add("Text", BS, "KundenNummer")
                KundenNummer.Visible = False
                NummerBeiLieferant.DataBindings.Add("Text", BS, "NummerBeiLieferant")
                NummerBeiUns.DataBindings.Add("Text", BS, "NummerBeiUns")
                Sortierung.DataBindings.Add("Text", BS, "Sortierung")
                ProzAbweichung.DataBindings.Add("Text", BS, "ProzAbweichung")

                NettoPreiseLöschen.DataBindings.Add("CheckState", BS, "NettoPreiseLöschen", True)

                LetzteDatanormDatei.DataBindings.Add("Text", BS, "LetzteDatanormDatei")

                DatanormPfad.DataBindings.Add("Text", BS, "DatanormPfad")
                Data_LagerLöschen.DataBindings.Add("CheckState", BS, "Data_LagerLöschen", True)
                Data_KurztextÄndern.DataBindings.Add("CheckState", BS, "Data_KurztextÄndern", True)
                Data_GesperrtePreiseNichtÄndern.DataBindings.Add("CheckState", BS, "Data_GesperrtePreiseNichtÄndern", True)
                Data_LohnMinutenErsetzen.DataBindings.Add("CheckState", BS, "Data_LohnMinutenErsetzen", True)
                Data_MatchcodeÄndern.DataBindings.Add("CheckState", BS, "Data_MatchcodeÄndern", True)
                Data_FaktorLohnÄndern.DataBindings.Add("Text", BS, "Data_FaktorLohnÄndern")
                Data_MitHistorie.DataBindings.Add("CheckState", BS, "Data_MitHistorie", True)
                FelderGebunden = True

                KundenNummer.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cboSetzen()
        '=== bei Bedarf Combobox-Eigenschaften wählen
    End Sub


    ''' <summary>
    ''' Loads the dealer of the first selected grid row into the form. It returns without changes
    ''' when nothing is selected or the HKZ cell is DBNull or empty, so the previous record stays
    ''' shown.
    ''' </summary>
    Private Sub DatenInFormAnzeigen()
        Dim strSQL As String = ""

        '=== Sollte keine Zeile ausgewählt worden sein - warum immer der Fehler
        If Me.ctlHändlerGrid.grdHändler.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If IsDBNull(Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value) = True Then
            Exit Sub
        End If

        If UtilString.IsStringLeer(Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value) = False Then
            ' Single quotes in the HKZ are doubled so the value stays inside the SQL string
            ' literal, e.g. O'K becomes 'O''K'.
            strSQL = "SELECT * FROM Händler WHERE Nummer='" & Replace(CStr(Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value), "'", "''") & "'"
        Else
            Exit Sub
        End If
        m_Hkz = Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value
        SqlRe = SqlConnector.GetDataEdit(strSQL)
        ' Column defaults come from the global presets, so a row created later by BS.AddNew in
        ' HändlerAnlegen already holds these Datanorm settings.
        SqlRe.DataTable.Columns("Data_LagerLöschen").DefaultValue = VorgabenVerwalten.globalVorgaben().Data_LagerLöschen
        SqlRe.DataTable.Columns("Data_MatchcodeÄndern").DefaultValue = VorgabenVerwalten.globalVorgaben().Data_MatchcodeÄndern
        SqlRe.DataTable.Columns("Data_KurztextÄndern").DefaultValue = VorgabenVerwalten.globalVorgaben().Data_KurztextÄndern
        SqlRe.DataTable.Columns("Data_GesperrtePreiseNichtÄndern").DefaultValue = VorgabenVerwalten.globalVorgaben().Data_GesperrtePreiseNichtÄndern
        SqlRe.DataTable.Columns("Data_LohnMinutenErsetzen").DefaultValue = VorgabenVerwalten.globalVorgaben().Data_LohnMinutenErsetzen
        SqlRe.DataTable.Columns("Data_MitHistorie").DefaultValue = VorgabenVerwalten.globalVorgaben().Data_MitHistorie
        SqlRe.DataTable.Columns("Data_FaktorLohnÄndern").DefaultValue = VorgabenVerwalten.globalVorgaben().Data_FaktorLohnÄndern
        SqlRe.DataTable.Columns("NettoPreiseLöschen").DefaultValue = True
        SqlRe.DataTable.Columns("Datanormpfad").DefaultValue = VorgabenVerwalten.globalVorgaben().DatanormOrdnerPfad

        Me.BS.DataSource = SqlRe.DataTable
        FelderBinden()
        HändlerNameAnzeigen()
        GrdWebFirmenSetzen()
        ' The dealer number is the key of the loaded record and is locked once a record is shown;
        ' only HändlerAnlegen unlocks it.
        Me.Nummer.Enabled = False
    End Sub


    ''' <summary>
    ''' Fills the supplier name and address from the address number in KundenNummer, looking it up
    ''' in the supplier group only; an empty number clears both fields instead of querying. The
    ''' number is placed into the SQL unquoted as a numeric value.
    ''' </summary>
    Private Sub HändlerNameAnzeigen()
        If UtilInt.NumLeer(Me.KundenNummer.Text) = False Then
            Me.AnzeigeName.Text = UtilString.NZ(SqlConnector.DLookUp("Suchname", "Adressen", "Nummer=" & Me.KundenNummer.Text & " AND Gruppe=" & AdrGruppe.Lieferant), "")
            Me.AdresseAnzeigen.Text = AdrConnect.GetAnschrift(AdrGruppe.Lieferant, Me.KundenNummer.Text)
        Else
            Me.AnzeigeName.Text = ""
            Me.AdresseAnzeigen.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Saves the current dealer. Without a number the pending edit is cancelled and nothing is
    ''' written. Otherwise the online firm row m_HändlerFirmenID gets its description and local user
    ''' first, then the bound row is committed and written through SqlRe.
    ''' </summary>
    Private Sub Speichern()
        If UtilString.IsStringLeer(Me.Nummer.Text) = True Then
            EvrovanMsgBox.show("Es wurde keine Nummer angegeben - Daten werden nicht gespeichert")
            Me.BS.CancelEdit()
            Me.BS.EndEdit()
            Me.ctlHändlerGrid.grdHändler.Refresh_Grid()
        Else
            SqlConnector.RunSql("UPDATE Händler_DatanormOnline SET FirmenBez='" & Replace(UtilString.NZ(tbxBezeichnung.Text), "'", "''") & "', " & _
                                "Evrovan_Benutzer=" & UtilInt.NZ(cbxLokalerBenutzer.SelectedValue) & _
                                " WHERE ID=" & m_HändlerFirmenID)
            ' The number is read before EndEdit and then used to point the grid at the saved
            ' dealer after the refresh.
            Dim HKZ As String = Me.Nummer.Text

            Me.BS.EndEdit()
            Me.SqlRe.DataTable = Me.BS.DataSource
            Me.SqlRe.SaveChanges()

            Me.ctlHändlerGrid.grdHändler.HKZ = HKZ
            Me.ctlHändlerGrid.grdHändler.Refresh_Grid()
            ' After the save the current firm ID is taken again from the selected firm row, or set
            ' to 0 when no firm row is selected.
            If Me.grdWebFirmen.SelectedRows.Count > 0 Then
                m_HändlerFirmenID = UtilInt.NZ(Me.grdWebFirmen.SelectedRows(0).Cells("colID").Value, 0)
            Else
                m_HändlerFirmenID = 0
            End If
            WebFirmenAkt()
        End If
        Me.Nummer.Enabled = False
    End Sub

    ''' <summary>
    ''' Reloads the online firm grid, marks the row whose colFirmenNummer equals m_FirmenNummer and
    ''' reads that row's data again.
    ''' </summary>
    Private Sub WebFirmenAkt()
        Me.grdWebFirmen.Refresh()
        SharedFunktionen.ZeileInGridMarkieren(Me.grdWebFirmen, "colFirmenNummer", m_FirmenNummer)
        GridDatenLesen()
    End Sub

#End Region

#Region "Händler bearbeiten"
    ''' <summary>
    ''' True switches the form to edit mode; False saves first and only then locks the controls, so
    ''' the locked form never holds unsaved input.
    ''' </summary>
    Private Sub MaskenModusSetzen(ByVal BearbeitenZulassen As Boolean)
        If BearbeitenZulassen Then
            Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = True
            Me.grdWebFirmen.ReadOnly = True
            Me.BearbeitungsStatus = ArtikelHändlerStatus.Bearbeiten ' Bearbeitung unterdrücken, WebFirmen_CellEnter wird sonst ausgelöst
            Me.Bearbeiten.Text = "&Speichern"
        Else
            Call Speichern()
            Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
            Me.BearbeitungsStatus = ArtikelHändlerStatus.Ansehen
            Me.Bearbeiten.Text = "&Bearbeiten"
        End If
    End Sub

    Private Sub Bearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bearbeiten.Click
        ' The button caption holds the current mode: "&Bearbeiten" means the form is only viewed,
        ' so a click starts editing; any other caption means editing, so a click saves and locks.
        MaskenModusSetzen(Me.Bearbeiten.Text = "&Bearbeiten")
    End Sub


    Private Sub popUp_Händler_Speichern_Click(ByVal sender As Object, ByVal e As EventArgs)
        MaskenModusSetzen(False)
    End Sub

    ''' <summary>
    ''' Remembers the shown dealer number as the source for a later paste.
    ''' </summary>
    Protected Sub popUp_Händler_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs)
        CopyNummer = Me.Nummer.Text
    End Sub

    ''' <summary>
    ''' Creates a copy of the dealer remembered by the copy action under a new number and can also
    ''' copy that dealer's articles. Each array declared with upper bound 1 holds two entries: the
    ''' copied field, its new value and the fields to leave out.
    ''' </summary>
    Protected Sub popUp_Händler_Einfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Ausn(1) As String
        Dim Feld(1) As String
        Dim Kriterium(1) As Object
        Dim KriteriumWert(1) As Object
        Dim EinfügenHKZ As String

        Ausn(0) = ""
        Feld(0) = "Nummer"
        EinfügenHKZ = EvrovanEingabeBox.Show("Neue HKZ:", "Bitte neue Händlernummer eingeben", "")
        ' The input is cut to four characters and turned into a quoted SQL literal; for A'BCD this
        ' gives A'BC and then 'A''BC'.
        EinfügenHKZ = "'" & Replace(Mid(EinfügenHKZ, 1, 4), "'", "''") & "'"
        If UtilString.IsStringLeer(SqlConnector.DLookUp("Nummer", "Händler", "Nummer=" & EinfügenHKZ)) = False Then
            EvrovanMsgBox.show("Achtung - Diese Händlernummer wurde bereits vergeben")
            Exit Sub
        End If

        ' The new value is passed already quoted, as built above, and replaces the Nummer field in
        ' the copied dealer rows.
        KriteriumWert(0) = EinfügenHKZ
        Dim Kriteriumfeld As String
        Kriteriumfeld = "Nummer='" & Replace(CopyNummer, "'", "''") & "'"
        If UtilDatenOperationen.DatenSätzeKopieren("Händler", Feld, KriteriumWert, Kriteriumfeld, Ausn) Then
            Dim AntwortitemEnum As Quatero.Basis.Forms.EvrovanMsgBoxResult
            AntwortitemEnum = EvrovanMsgBox.show("Möchten Sie auch die Artikel des Händlers:" & CopyNummer & " auf den neuen Händler kopieren", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Artikel kopieren", "nicht kopieren", "Händler", "kopieren")
            If AntwortitemEnum = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                ' Copied articles take the new number in HKZ, while Zeitmarke and Nummer are left
                ' out of the copy.
                Ausn(0) = "Zeitmarke"
                Ausn(1) = "Nummer"
                Feld(0) = "HKZ"
                Kriteriumfeld = "HKZ='" & Replace(CopyNummer, "'", "''") & "'"
                UtilDatenOperationen.DatenSätzeKopieren("Artikel", Feld, KriteriumWert, Kriteriumfeld, Ausn)
            End If
            ' Strips the outer quotes and undoubles inner ones to get the plain number back:
            ' 'A''BC' has length 7, Mid from 2 for 5 gives A''BC, and the Replace gives A'BC.
            Me.ctlHändlerGrid.grdHändler.HKZ = Replace(Mid(EinfügenHKZ, 2, Len(EinfügenHKZ) - 2), "''", "'")
            Me.ctlHändlerGrid.grdHändler.Refresh_Grid()
        End If
    End Sub

    Protected Sub popUp_Händler_Schriftverkehr_Click(ByVal sender As Object, ByVal e As EventArgs)
        Process.Start("explorer.exe", "C:\")
    End Sub

    ''' <summary>
    ''' Deletes the dealer of the first selected grid row through Artikel_DatenHandling and
    ''' refreshes the grid; an empty HKZ only shows a message.
    ''' </summary>
    Protected Sub popUp_Händler_Löschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If UtilString.IsStringLeer(Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value) = False Then
            Dim DatenHandling As New Artikel_DatenHandling(Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value)
            DatenHandling.HändlerLöschen(False)
            Me.ctlHändlerGrid.grdHändler.Refresh_Grid()
        Else
            EvrovanMsgBox.show("Es wurde kein Händler angegeben")
        End If
    End Sub
    Protected Sub popUp_Datanorm_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' An empty HKZ cell is passed as an empty string to the Datanorm form.
        Call ProgrammeStarten.OpenArtikelDatanormForm(Artikel_Datanorm.Create(UtilString.NZ(Me.ctlHändlerGrid.grdHändler.SelectedRows(0).Cells("HKZ").Value)))
    End Sub

    Protected Sub popUp_Händler_Drucken_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The printout runs through the Access application and is skipped entirely in test mode.
        If Quatero.Basis.App.IsTest = False Then
            Quatero.Basis.App.AccessApplication.Run("Artikel_HändlerListe", True, 1, "0", "zzzz")
        End If
    End Sub

    ''' <summary>
    ''' Starts a new dealer record. The status is set to Anlegen after MaskenModusSetzen, which
    ''' would otherwise leave it at Bearbeiten, and that status makes Nummer_LostFocus check and
    ''' save the new number.
    ''' </summary>
    Private Sub HändlerAnlegen()
        Me.Nummer.Enabled = True
        MaskenModusSetzen(True)
        Me.ctrlTab.SelectedTab = ctrlTab.TabPages("HändlerDaten")
        BearbeitungsStatus = ArtikelHändlerStatus.Anlegen
        Me.AnzeigeName.Text = ""
        Me.AdresseAnzeigen.Text = ""
        Me.BS.AddNew()

        ' The next sort position is the highest existing one plus one, e.g. 12 gives 13; with no
        ' dealers the lookup yields 0 and the first gets 1.
        Me.Sortierung.Text = CStr(UtilInt.NZ(SqlConnector.DMax("Sortierung", "Händler", "")) + 1)
        Me.Nummer.Focus()
    End Sub

    Private Sub HändlerDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HändlerDazu.Click
        HändlerAnlegen()
    End Sub

    ''' <summary>
    ''' Only while creating: a number that already exists is rejected and focus goes back to the
    ''' field. A free number is saved at once, so the dealer row exists before further edits, and
    ''' the status moves to Bearbeiten so later focus changes skip this check.
    ''' </summary>
    Private Sub Nummer_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Nummer.LostFocus
        If BearbeitungsStatus = ArtikelHändlerStatus.Anlegen Then
            If UtilString.IsStringLeer(SqlConnector.DLookUp("Nummer", "Händler", "Nummer='" & Replace(Me.Nummer.Text, "'", "''") & "'")) = False Then
                EvrovanMsgBox.Show("Achtung - Diese Händlernummer wurde bereits vergeben")
                Me.Nummer.Focus()
            Else
                m_Hkz = Me.Nummer.Text
                Call Speichern()
                BearbeitungsStatus = ArtikelHändlerStatus.Bearbeiten
                Me.HKZ_Name.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the preset Datanorm settings to every dealer whose six Datanorm flags are all 0, one
    ''' dealer at a time through DatanormVorgabenSchreiben.
    ''' </summary>
    Private Sub DatanormvorgabenCheck()
        Dim dt As DataTable
        dt = SqlConnector.GetData("Select * From Händler WHERE Data_LagerLöschen=0 AND Data_MatchcodeÄndern=0 AND Data_KurztextÄndern=0 AND Data_GesperrtePreiseNichtÄndern=0 and Data_MitHistorie=0 AND Data_LohnMinutenErsetzen=0")
        For Each dRow As DataRow In dt.Rows
            Call DatanormVorgabenSchreiben(UtilString.NZ(dRow("Nummer")))
        Next
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Overwrites the Datanorm settings of one dealer with the current presets, using the given
    ''' fallback where a preset is not set. The change is written straight to the table, not through
    ''' BS, and the import folder is created after the update if it does not exist. Errors are shown
    ''' in a message box.
    ''' </summary>
    Private Sub DatanormVorgabenSchreiben(ByVal Nummer As String)
        Dim DatanormPfad As String = "C:\Datanorm"
        If UtilString.IsStringLeer(Nummer) = True Then
            Exit Sub
        End If
        Try
            ' The preset keys differ from some column names, e.g. Data_MitLagerLöschen feeds
            ' Data_LagerLöschen and Data_AllLohnErsetzen feeds Data_LohnMinutenErsetzen.
            Dim sqlUpd As New SqlShortUpdate("Händler", "Nummer='" & Replace(Nummer, "'", "''") & "'")
            sqlUpd.AddFeldWithValue("Data_LagerLöschen", VorgabeBool.GetVorgabewert("Data_MitLagerLöschen", False))
            sqlUpd.AddFeldWithValue("Data_LohnMinutenErsetzen", VorgabeBool.GetVorgabewert("Data_AllLohnErsetzen", True))
            sqlUpd.AddFeldWithValue("Data_KurztextÄndern", VorgabeBool.GetVorgabewert("Data_AuchKurzText", True))
            sqlUpd.AddFeldWithValue("Data_FaktorLohnÄndern", VorgabeDouble.GetVorgabewert("Data_FaktorLohn", 1))
            sqlUpd.AddFeldWithValue("Data_GesperrtePreiseNichtÄndern", VorgabeBool.GetVorgabewert("Data_GesperrteNichtÄndern", True))
            sqlUpd.AddFeldWithValue("Data_MatchcodeÄndern", VorgabeBool.GetVorgabewert("Data_AuchMatchcode", True))
            sqlUpd.AddFeldWithValue("Data_MitHistorie", VorgabeBool.GetVorgabewert("Data_MitHistorie", True))
            sqlUpd.AddFeldWithValue("DatanormPfad", DatanormPfad)
            sqlUpd.Execute()
            If FileIO.FileSystem.DirectoryExists(DatanormPfad) = False Then
                FileIO.FileSystem.CreateDirectory(DatanormPfad)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub DataVorgabenlesen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataVorgabenlesen.Click

        DatanormVorgabenSchreiben(Me.Nummer.Text)

    End Sub

    ''' <summary>
    ''' Returns the folder chosen in the dialog, or an empty string when the dialog is closed
    ''' without OK.
    ''' </summary>
    Private Function OrdnerWählen() As String
        Dim Ordner As String = ""
        Dim dNo As String = ""
        Dim webNo As String = ""
        Dim pdfNo As String = ""
        Dim result As DialogResult

        result = OrdnerSuchen.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            ' The user selected a folder and pressed the OK button.
            Ordner = OrdnerSuchen.SelectedPath
        End If

        Return Ordner
    End Function

    Private Sub Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pfad_Suchen.Click
        ' Cancelling the dialog sets the path field to an empty string.
        DatanormPfad.Text = OrdnerWählen()
    End Sub

    ''' <summary>
    ''' Lets the user pick a supplier address; on cancel the current address number and display stay
    ''' unchanged.
    ''' </summary>
    Private Sub btnAdresseSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresseSuchen.Click
        Dim SuchAdr As Adresse

        SuchAdr = Adresse.Suchen(AdrGruppe.Lieferant)
        If SuchAdr Is Nothing = False Then
            Me.KundenNummer.Text = SuchAdr.Nummer
            Call HändlerNameAnzeigen()
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Switches to edit mode and opens the firm list; the chosen firm is taken over only when it is
    ''' dropped onto grdWebFirmen.
    ''' </summary>
    Private Sub WebFirmenDazuAusführen()
        MaskenModusSetzen(True)

        firmenListe = New Datanorm_FirmenListe()
        firmenListe.Show()

        EvrovanMsgBox.Show("Bitte wählen Sie die gewünschte Firma aus und ziehen diese dann mit der Maus (linke Maustaste gedrückt halten) in diesen Bildschirm - Drag & Drop.", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "Firmenliste", "Artikel_Händler", "Drag && Drop")
    End Sub

    Private Sub WebFirmaDazu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WebFirmaDazu.Click
        WebFirmenDazuAusführen()
    End Sub

    ''' <summary>
    ''' Links an online firm to the current dealer m_Hkz. By default the data comes from the row
    ''' selected in the open firm list, and nothing happens when no list is open. With
    ''' ManuelleAnlage it comes from the text boxes, where a firm number that is not numeric makes
    ''' CLng throw. WarenkorbVorhanden is used only in the manual case.
    ''' </summary>
    Private Sub Online_FirmaAnlegen(Optional ByVal ManuelleAnlage As Boolean = False, Optional ByVal WarenkorbVorhanden As Boolean = False)
        Dim WebFirma As New Artikel_WebService
        Dim DatanormOnline As New Artikel_WebService.DatanormOnline(WebFirma)

        If ManuelleAnlage = False Then
            If firmenListe Is Nothing = False Then
                WebFirma.FirmenNummer = Me.firmenListe.grdFirmenliste.Firmennummer
                WebFirma.FirmenName = Me.firmenListe.grdFirmenliste.FirmenName
                WebFirma.Strasse = Me.firmenListe.grdFirmenliste.Strasse
                WebFirma.PLZ = Me.firmenListe.grdFirmenliste.PLZ
                WebFirma.Ort = Me.firmenListe.grdFirmenliste.Ort
                WebFirma.Land = Me.firmenListe.grdFirmenliste.Land
                WebFirma.WarenkorbVorhanden = Me.firmenListe.grdFirmenliste.WarenKorbVorhanden
                WebFirma.HKZ = m_Hkz
                Call DatanormOnline.OnlineFirmaBeiHändlerAnlegen()
            End If
        Else
            WebFirma.FirmenNummer = CLng(Me.tbxFirmennummer.Text)
            WebFirma.FirmenName = Me.tbxBezeichnung.Text
            WebFirma.WarenkorbVorhanden = WarenkorbVorhanden
            WebFirma.HKZ = m_Hkz
            Call DatanormOnline.OnlineFirmaBeiHändlerAnlegen()
        End If
    End Sub

    Private Sub WebFirmaSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Entering a password column of the current firm opens the matching password dialog only when
    ''' no password is stored for m_HändlerFirmenID yet.
    ''' </summary>
    Private Sub grdWebFirmen_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdWebFirmen.CellEnter
        If Me.grdWebFirmen.Columns(e.ColumnIndex).Name = "Passwort" Then
            If UtilString.IsStringLeer(SqlConnector.DLookUp("Passwort", "Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)) Then
                FirmenPasswortSetzen()
            End If
        End If
        If Me.grdWebFirmen.Columns(e.ColumnIndex).Name = "Passwort_IDS" Then
            If UtilString.IsStringLeer(SqlConnector.DLookUp("Passwort_IDS", "Händler_DatanormOnline", "ID=" & m_HändlerFirmenID)) Then
                Passwort_IDS_Setzen()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts a dropped firm. The dropped text is turned into a number, 0 when it cannot be read,
    ''' and only gates the action and marks the row afterwards. The firm data itself comes from the
    ''' selection in the open firm list.
    ''' </summary>
    Private Sub grdWebFirmen_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles grdWebFirmen.DragDrop
        Dim FirmenNummer As Long
        FirmenNummer = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)
        If UtilInt.NumLeer(FirmenNummer) = False Then
            Call Online_FirmaAnlegen()
            ' The number is stored after the firm is created so WebFirmenAkt marks the new row.
            m_FirmenNummer = FirmenNummer
            GrdWebFirmenSetzen()
            WebFirmenAkt()
        End If
    End Sub

    Private Sub grdWebFirmen_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles grdWebFirmen.DragOver
        ' Only text can be dropped, and it is always taken as a copy.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
End Class
