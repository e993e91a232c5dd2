' Handles the article search window's user events: shutting the application down, creating and
' switching note lists, the search-history drop-down, the cart's order, park and unpark actions,
' view switching, and the menu and tray entries. Most handlers pass work on to shared helpers such
' as objUtil, objNotizzettel, objExport, objweb and ArtikelHandler. Shared state lives in form
' fields and controls: searchHistoryLeave links the history list's Leave and the button's Click,
' and manuelleSuche is set whenever the search text is changed by code. Which local/global note
' button is visible records which note store is active, and both the note file path and new note
' lists depend on it.
Imports GALRIVIK.ObjectHandler
Imports System
Imports System.IO
Imports System.IO.StringWriter
Imports Quatero.Basis.Classes
Imports Microsoft.Win32

Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Shuts down in a fixed order: databases and threads first, so no background work is still
    ''' writing, then the temporary cart is saved, then threads are stopped again. After that the
    ''' result subform closes, grid layouts are saved while the child views still exist, and the
    ''' child forms close. Errors in each Try block are swallowed so later steps still run. If
    ''' saveGridSettings throws, the child forms in the same Try block are not closed. When doUpdate
    ''' is True the setup program starts silently, even if withExit is False.
    ''' </summary>
    Public Sub closeApplication(ByVal withExit As Boolean, Optional ByVal doUpdate As Boolean = False)
        Try
            Searchhandler.CloseAllDatabases(True)
            ThreadHandler.killAllThreads()

        Catch ex As Exception

        End Try

        ' Runs outside any Try, so an exception while saving the temporary articles leaves the
        ' rest of the shutdown undone.
        objXML.tempArtikelSpeichern(True)

        ' Called a second time because threads may have started while the articles were being
        ' saved.
        ThreadHandler.killAllThreads()

        Try
            sfhSuchErgebnis.SubForm.Close()
            saveGridSettings()
            CType(propArtikel_Suche_Einzel, Form).Close()
            CType(propArtikel_Suche_Liste, Form).Close()
            CType(propArtikel_Suche_Spalte, Form).Close()
        Catch ex As Exception

        End Try

        Try
            If Not objSearchHandler.VLB Is Nothing Then objSearchHandler.VLB.CloseDatabase()
        Catch ex As Exception

        End Try

        ' Runs even when the window is not closing, so this method can also tidy up without ending
        ' the application.
        NotizContainerEinblenden()

        closeAutoImport()

        If doUpdate Then
            Process.Start(Application.StartupPath & "\UPDATE\GALRIVIKSetup.exe", "/SILENT")
        End If
        If withExit Then
            ' Logs the session out before the process ends, because End below stops the process at
            ' once without further form events.
            Global.GALRIVIK.ObjectHandler.Grunddaten.doSessionLogout(Global.GALRIVIK.ObjectHandler.GlobaleVariablen.RegDataOnline, objUtil)

            'Beendung wird verlangsamt, damit die jeweiligen 'Kehrmaschinen' die auch teilweise per ObjectHandler an andere
            'Kehrmaschinen gekoppelt sind, sich verständigen können.
            For intI = 0 To 10
                ' Eleven passes (0 to 10) of the message loop let pending events finish before
                ' End.
                Application.DoEvents()
            Next
            End
        End If
    End Sub
    ''' <summary>
    ''' Saves the layout of each result, note and cart grid. It must run before the forms that own
    ''' these grids are closed, and the first call that throws skips the rest.
    ''' </summary>
    Private Sub saveGridSettings()
        objUtil.saveEvrovanDatagridOptions(propArtikel_Suche_Liste.grdArtikel)
        objUtil.saveEvrovanDatagridOptions(propArtikel_Suche_Einzel.grdArtikel)
        objUtil.saveEvrovanDatagridOptions(propArtikel_Suche_Spalte.grdLieferanten)
        objUtil.saveEvrovanDatagridOptions(propArtikel_Suche_Spalte.grdWarengruppen)
        objUtil.saveEvrovanDatagridOptions(propArtikel_Suche_Spalte.grdArtikel)

        objUtil.saveEvrovanDatagridOptions(grdNotizZettel)
        objUtil.saveEvrovanDatagridOptions(grdWarenkorb)
    End Sub

    Private Sub Artikel_Suchen_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        formularAusrichten()
    End Sub

    ''' <summary>
    ''' Loads the note list now chosen in the combo box into the note grid, using the note store
    ''' that is active.
    ''' </summary>
    Private Sub combo_Notizzettel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles combo_Notizzettel.SelectedIndexChanged
        Dim objNotizEr As New clsNotizzettel(NotizzettelGlobalOderLokalAktiv)
        objNotizEr.LoadSelectedNotizzettel(combo_Notizzettel, grdNotizZettel)
    End Sub
    Private Sub btnNewNotiz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewNotiz.Click
        NotizzettelAnlegen()
    End Sub
    ''' <summary>
    ''' Creates an empty note list named by the user and saves it as a file. The suggested name is
    ''' the current time as day-month-year hour-minute with no zero padding. Returns False and
    ''' creates nothing when the name is empty (InputBox also returns "" on Cancel), when the file
    ''' already exists, or when the name is not a valid file name.
    ''' </summary>
    Public Function NotizzettelAnlegen() As Boolean
        Dim curdate As String = CStr(DateAndTime.Now.Day) & "-" & CStr(DateAndTime.Now.Month) & "-" & CStr(DateAndTime.Now.Year) & " " & CStr(DateAndTime.Now.Hour) & "-" & CStr(DateAndTime.Now.Minute)
        Dim notizname As String = ""
        notizname = InputBox("Bitte geben Sie den Namen des neuen Notizzettels ein.", "Notizzettel Name", curdate)
        If notizname = "" Then
            objUtil.showMessageOK("Sie haben keinen Namen eingetragen. Notizzettel wird nicht angelegt", "Fehler")
            Return False
        End If

        ' The existence check replaces spaces with underscores across the whole path, folder
        ' included, and appends ".note". For example, "My list" is checked as "My_list.note" in
        ' the current note folder.
        If IO.File.Exists(Replace(getCurNotizzettelPath & notizname & ".note", " ", "_")) Then
            objUtil.showMessageOK("Es existiert bereits ein Notizzettel mit dem gleichen Namen. Bitte wählen Sie einen Namen der noch nicht vergeben ist", "Fehler")
            Return False
        End If

        If objUtil.checkIsValidFilename(notizname, True) = False Then Return False

        ' Sorting is turned off so the new entry can be added and selected directly. Selecting it
        ' raises SelectedIndexChanged, so the load handler above runs before the file has been
        ' saved.
        combo_Notizzettel.Sorted = False
        combo_Notizzettel.Items.Add(notizname)
        combo_Notizzettel.SelectedItem = notizname

        Dim notizliste As New List(Of clsBaseArtikel)
        ' A new empty list replaces the current note contents, so the grid refresh and the save
        ' below work on an empty note list.
        ArtikelHandler.NotizzettelListe = notizliste

        RefreshNotizzettel(True, -1)

        objNotizzettel.SaveNotizzettel(combo_Notizzettel, grdNotizZettel)

        ' Sorting is turned back on and the name is selected again, because re-sorting the items
        ' can change the selection.
        combo_Notizzettel.Sorted = True
        combo_Notizzettel.SelectedItem = notizname
        Return True
    End Function

    'Hier wird die aktuell geklickte DB ermittelt.
    Public Function getSelectedDB() As ToolStripButton
        ' Fallback result when no provider button is checked. Callers can spot it by its name
        ' "tmp", and its text is empty.
        Dim sender As New ToolStripButton
        sender.Name = "tmp"

        For Each item As ToolStripItem In SuchAnbieter.Items
            ' Compares exact type names, so subclasses of ToolStripButton and other item kinds are
            ' skipped. The first checked button wins.
            If item.GetType.Name.Equals("ToolStripButton") Then
                Try
                    If CType(item, ToolStripButton).Checked Then
                        sender = CType(item, ToolStripButton)
                        Exit For
                    End If
                Catch ex As Exception

                End Try
            End If
        Next

        Return sender

    End Function

    ''' <summary>
    ''' Returns True when the "all" button is selected, when the first word of the selected button's
    ''' text appears in the article's origin, or when any exception occurs. If no button is checked,
    ''' the fallback button's empty text makes the token "", which every string contains, so the
    ''' result is True.
    ''' </summary>
    Private Function checkCurArtikelMatchesCurDB(ByVal artikel As clsBaseArtikel) As Boolean
        Try
            'Check ob der aktuelle Artikel aus der gerade aktuellen Datenbank ist'. 
            'Das wird benötigt, da ja die neue Paginierungslogik im HintergrundThread läuft. Nun ist ein Fall,
            'dass die Threads noch nicht beendet sind und der User den Filter anclickt und dann die Trefferliste gelöscht wird.
            'Dann kann auch kein Download nachgestartet werden, da die 'BESTAND_LOADED' Property des Artikels gesetzt wurde
            'und sich der Artikel von 'dann' alle Infos geholt hat.
            'Mit dem Problem fing es an, dass das Antragsformular nicht oder falsch geladen wurde -> nachdem irgendein Filter angeklickt wurde
            'und die Trefferliste geleert wurde.

            Dim btn As ToolStripButton = getSelectedDB()
            If btn.Name = cmd_Alle.Name Then
                Return True
            End If

            ' The first word of the button text, with "cmd_" removed, must occur
            ' case-insensitively in the article's origin. Example: a button text "Bratavan (12)"
            ' gives "BRATAVAN", which matches an origin of "bratavan_xyz".
            If UCase(artikel.DatenbankHerkunft).Contains(UCase(Replace(btn.Text.Split(" "c)(0), "cmd_", ""))) Then
                Return True
            End If

            Return False
        Catch ex As Exception

        End Try

        Return True
    End Function

    ''' <summary>
    ''' Maximizing does not raise ResizeEnd, so layout for the maximized state is redone here. In
    ''' the normal state, the cover or start-page tiles are fitted on every resize step. A minimized
    ''' window does nothing.
    ''' </summary>
    Private Sub Artikel_Suchen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            If Me.WindowState = FormWindowState.Maximized Then
                formularAusrichten()
            ElseIf Me.WindowState = FormWindowState.Normal Then
                If Maskenmodus = MaskenModus.Cover Then
                    ' The typed loop variable casts each child control. A control of another type
                    ' throws, the exception is swallowed, and the rest of the tiles are not
                    ' fitted.
                    For Each ctl As SlideShowArtikel In propArtikel_Suche_SlideShow.Flow_SlideShow.Controls
                        ctl.fitToSize()
                    Next
                ElseIf Maskenmodus = MaskenModus.StartPage Then
                    For Each ctl As StartPageArtikel In propArtikel_Suche_SlideShow.Flow_SlideShow.Controls
                        ctl.fitToSizeStartpage()
                    Next
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub picture_Logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picture_Logo.Click
        showAboutPage()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ClearSuchbegriff.Click
        ClearAndFocusSearchbar()
    End Sub

    ''' <summary>
    ''' Always empties the search box and gives it focus. Only when the setting to clear results on
    ''' an empty filter is on does it also stop running searches, then clear articles and grids and
    ''' update the counter and subform. Searches are stopped before clearing so no background thread
    ''' adds hits to the lists just emptied.
    ''' </summary>
    Public Sub ClearAndFocusSearchbar()
        Suchbegriff.Text = ""

        If Grunddaten.Allgemein.ErgebisseLoeschenBeiFilterLeeren Then
            If ThreadHandler.checkAllThreadsStoppedBool() = False Then
                sucheAnhalten(True)
            End If

            ArtikelHandler.ClearAllArtikel()
            clsBaseFunctions.ClearAllDataGrids()
            highlightAnzahlGefunden(True, False)

            SubFormSetzen(True, False)

            InfoLeisteSetzen("Ergebnisse wurden gelöscht. (Löschen von Ergebnissen beim leeren der Filter ist aktiv", HinweisTyp.Ok)
        End If

        ' The form is focused first so that focusing the text box also works when another window
        ' is active.
        Me.Focus()
        Suchbegriff.Focus()
    End Sub

    ''' <summary>
    ''' Toggles the history list, and only if it has entries. If the list had focus, clicking this
    ''' button first raises the list's Leave event, which hides the list and sets
    ''' searchHistoryLeave. The check here then stops the same click from opening it again. The flag
    ''' is reset on every click.
    ''' </summary>
    Private Sub cmd_ShowSearchHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_ShowSearchHistory.Click
        If list_SearchHistory.Items.Count > 0 Then
            If list_SearchHistory.Visible = False And searchHistoryLeave = False Then
                list_SearchHistory.Visible = True
                list_SearchHistory.Show()
                list_SearchHistory.BringToFront()
                list_SearchHistory.Focus()
            Else
                list_SearchHistory.Visible = False
            End If
        End If
        searchHistoryLeave = False
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on a double click in the history list.
    ''' </summary>
    Private Sub list_SearchHistory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles list_SearchHistory.DoubleClick
        SearchHistoryBegriffEintragen()
    End Sub

    ''' <summary>
    ''' Clears the filters, puts the chosen history entry into the search box, and marks the change
    ''' as manual. Does nothing when no entry is selected.
    ''' </summary>
    Private Sub SearchHistoryBegriffEintragen()
        If Not list_SearchHistory.SelectedItem Is Nothing Then
            propArtikel_Filter.FilterLeeren(True)
            Suchbegriff.Text = list_SearchHistory.SelectedItem.ToString
            list_SearchHistory.Visible = False
            searchHistoryLeave = False
            manuelleSuche = True
        End If
    End Sub

    Private Sub list_SearchHistory_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles list_SearchHistory.Leave
        list_SearchHistory.Visible = False
        ' Records that focus moved to the history button, so that button's Click handler knows
        ' this click should close the list, not reopen it.
        If cmd_ShowSearchHistory.Focused Then searchHistoryLeave = True
    End Sub

    ''' <summary>
    ''' The button is disabled while the cart is transferred, so a second click cannot start a
    ''' second transfer. It is enabled again whether or not the transfer throws.
    ''' </summary>
    Private Sub cmd_Bestellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Bestellen.Click
        cmd_Bestellen.Enabled = False

        Try
            objExport.BestellenF7(Bestellmodus.WarenkorbUebertragen, False)
        Catch ex As Exception
            objUtil.showPushInfo("Unerwartete Fehler beim Übertragen in das Bestellbuch. Bitte prüfen Sie ob die Bestellung korrekt übergeben wurde. Fehler:" & vbNewLine & ex.Message, 20)
        End Try

        cmd_Bestellen.Enabled = True
    End Sub

    ''' <summary>
    ''' The flag for running in the background is only set in the single-article view. Other views
    ''' ignore activation changes.
    ''' </summary>
    Private Sub Artikel_Suchen_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        If Maskenmodus = MaskenModus.Einzel Then
            propArtikel_Suche_Einzel.isInBackground = True
        End If
    End Sub

    Private Sub Artikel_Suchen_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Maskenmodus = MaskenModus.Einzel Then
            propArtikel_Suche_Einzel.isInBackground = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True if any grid row's ISBN cell, with hyphens removed, equals the article's ISBN or
    ''' EAN with hyphens removed. For example, a cell "12-34" matches an article ISBN of "1234".
    ''' Rows with an empty ISBN cell never match. Any exception, such as a grid without an "ISBN"
    ''' column, gives False.
    ''' </summary>
    Private Function checkDoubleISBN(ByRef artikel As clsBaseArtikel, ByRef grid As DataGridView) As Boolean
        Try
            For i = 0 To grid.Rows.Count - 1
                If Replace(grid.Rows(i).Cells("ISBN").Value, "-", "") = Replace(artikel.ISBN, "-", "") And grid.Rows(i).Cells("ISBN").Value <> "" Then
                    Return True
                ElseIf Replace(grid.Rows(i).Cells("ISBN").Value, "-", "") = Replace(artikel.EAN, "-", "") And grid.Rows(i).Cells("ISBN").Value <> "" Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub ÖfnnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖfnnenToolStripMenuItem.Click
        reopenBib()
    End Sub

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        reopenBib()
    End Sub

    ''' <summary>
    ''' Brings the window back from the tray: restores it, puts it back in the taskbar and hides the
    ''' tray icon.
    ''' </summary>
    Private Sub reopenBib()
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Me.Visible = True
        TrayIcon.Visible = False
    End Sub
    ''' <summary>
    ''' A checked full-text box clears the filters with False and hides the filter panel. An
    ''' unchecked box clears them with True and shows the panel. In both cases the search text loses
    ''' its field prefix and AND joins, so "ST=abc UND def" becomes "abc def". The layout is then
    ''' redone because the panel's visibility changed.
    ''' </summary>
    Private Sub check_Volltext_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check_Volltext.CheckedChanged
        If CType(sender, CheckBox).Checked Then
            propArtikel_Filter.FilterLeeren(False)
            filterAusblenden()


        Else
            propArtikel_Filter.FilterLeeren(True)
            filterEinblenden()
        End If

        Suchbegriff.Text = Suchbegriff.Text.Replace("ST=", "").Replace(" UND ", " ")
        Suchbegriff.Focus()
        manuelleSuche = True

        formularAusrichten()
    End Sub

    Private Sub cmd_Amazon_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_Amazon.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            objUtil.AmazonRegionAuswahlAnzeigen(SuchAnbieter)
        End If
    End Sub

    Private Sub cmd_ISBNStapel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ISBNStapel.Click, cmd_ISBNStapel2.Click, cmd_ISBNStapel3.Click
        ' Once demoSearchCount reaches 5, the batch form is not opened from these buttons.
        If demoSearchCount >= 5 Then
            objUtil.showMessageOK("Sie haben die maximal erlaubte Anzahl von Suchanfragen für diese Demoversion erreicht. ISBN Stapel wurde für die Benutzung gesperrt.", "Demo abgelaufen")
            Exit Sub
        End If

        showISBNStapel()

    End Sub

    Private Sub cmd_BestellmodulAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_BestellmodulAnzeigen.Click
        showBestellmodul()
    End Sub

    Private Sub cmd_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Export.Click
        objExport.ExportWarenkorb()
    End Sub

    ''' <summary>
    ''' After loading, only the button for the other note store stays visible. That visibility is
    ''' what NotizzettelGlobalOderLokalAktiv reads.
    ''' </summary>
    Private Sub cmd_LokaleNotizzettelLaden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LokaleNotizzettelLaden.Click
        objNotizzettel.initNotizzettel(combo_Notizzettel, grdNotizZettel, NotizzetelPfad.LokaleNotizzettel)

        cmd_LokaleNotizzettelLaden.Visible = False
        cmd_GlobaleNotizzettelLaden.Visible = True
    End Sub
    Private Sub cmd_GlobaleNotizzettelLaden_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_GlobaleNotizzettelLaden.Click
        objNotizzettel.initNotizzettel(combo_Notizzettel, grdNotizZettel, NotizzetelPfad.GlobaleNotizzettel)

        cmd_LokaleNotizzettelLaden.Visible = True
        cmd_GlobaleNotizzettelLaden.Visible = False
    End Sub

    ''' <summary>
    ''' Works out the active store from button visibility: a visible local button means the global
    ''' store is loaded, and a visible global button means the local store is loaded. If neither is
    ''' visible, the result is local.
    ''' </summary>
    Public ReadOnly Property NotizzettelGlobalOderLokalAktiv() As NotizzetelPfad
        Get
            If cmd_LokaleNotizzettelLaden.Visible = True Then
                Return NotizzetelPfad.GlobaleNotizzettel
            ElseIf cmd_GlobaleNotizzettelLaden.Visible = True Then
                Return NotizzetelPfad.LokaleNotizzettel
            Else
                Return NotizzetelPfad.LokaleNotizzettel
            End If
        End Get
    End Property

    ''' <summary>
    ''' Maps the active store to its configured folder. The path is joined directly with a file name
    ''' elsewhere, so it is expected to end with a separator.
    ''' </summary>
    Public ReadOnly Property getCurNotizzettelPath() As String
        Get
            If NotizzettelGlobalOderLokalAktiv = NotizzetelPfad.LokaleNotizzettel Then
                Return Grunddaten.Allgemein.SpeicherpfadLokalerNotizzettel
            ElseIf NotizzettelGlobalOderLokalAktiv = NotizzetelPfad.GlobaleNotizzettel Then
                Return Grunddaten.Allgemein.SpeicherpfadGlobalerNotizzettel
            Else
                Return Application.StartupPath & "\note\"
            End If
        End Get
    End Property

    Private Sub grdNotizZettel_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdNotizZettel.SelectionChanged
        ' Selection changes while the grid is disabled do not load the article details.
        If grdNotizZettel.Enabled Then LoadArtikelNotizzettel()
    End Sub

    Private Sub grdWarenkorb_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdWarenkorb.SelectionChanged
        If grdWarenkorb.Enabled Then loadArtikelWarenkorb()
    End Sub
    Private Sub cmd_BestInfoBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_BestInfoBearbeiten.Click
        BestInfoBearbeitenWarenkorb()
    End Sub
    ''' <summary>
    ''' Opens the order-data dialog for the cart's current article, if there is one. It then always
    ''' saves the temporary articles and refreshes the cart, so edits are kept and shown. Errors are
    ''' swallowed.
    ''' </summary>
    Private Sub BestInfoBearbeitenWarenkorb()
        Try
            Dim artikel As clsBaseArtikel = getCurArtikel(grdWarenkorb, ArtikelHandler.Warenkorb)
            If Not artikel Is Nothing Then ArtikelHandler.showFormbestelldaten(artikel, True, 1)
            objXML.tempArtikelSpeichern(False)
            RefreshWarenkorb(True, -1)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdWarenkorb_CellMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdWarenkorb.CellMouseDoubleClick
        ' Double-click editing only works when orders are active and the built-in order program is
        ' used, the same conditions as showBestellmodul.
        If Grunddaten.SettingsOrder.ActivateOrders And Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then BestInfoBearbeitenWarenkorb()
    End Sub

    ''' <summary>
    ''' A right click opens this provider's options pop-up for the provider bar. A left click is
    ''' handled elsewhere.
    ''' </summary>
    Private Sub cmd_Bratavan_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_Bratavan.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim bratavanPopup As New clsPopUpGALRIVIK
            bratavanPopup.initBratavanPopup(SuchAnbieter, False)
        End If
    End Sub
    Private Sub cmd_KOE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmd_KOE.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim koePopUp As New clsPopUpGALRIVIK
            koePopUp.initKOEPopup(SuchAnbieter)
        End If
    End Sub

    Private Sub btn_benutzergruppenwahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_benutzergruppenwahl.Click
        SwitchUser()
    End Sub

    ''' <summary>
    ''' Shows the authentication dialog modally and applies control visibility for the user group
    ''' only after it closes, so a mode change made in the dialog is applied.
    ''' </summary>
    Private Sub SwitchUser()
        frmNutzerModusAuthentification = New NutzerModusAuthentification(False)
        objUtil.setlocation(frmNutzerModusAuthentification, Me)
        frmNutzerModusAuthentification.ShowDialog()
        Grunddaten.Benutzergruppenmodus.setVisibility(Me)
    End Sub

    ''' <summary>
    ''' These menu handlers only hand off to objweb, which opens the matching web page.
    ''' </summary>
    Private Sub KönemannWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KönemannWebsiteToolStripMenuItem.Click
        objweb.showKOEWebsite()
    End Sub

    Private Sub KönemannConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KönemannConnectToolStripMenuItem.Click
        objweb.showKOEConnect()
    End Sub

    Private Sub BratavanWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BratavanWebsiteToolStripMenuItem.Click
        objweb.showBratavanWebsite()
    End Sub

    Private Sub BratavanConnectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BratavanConnectToolStripMenuItem.Click
        objweb.showBratavanConnect()
    End Sub

    Private Sub UmbreitWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbreitWebsiteToolStripMenuItem.Click
        objweb.showUmbreitWebsite()
    End Sub

    Private Sub UbitWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbitWebToolStripMenuItem.Click
        objweb.showUbitWeb()
    End Sub

    Private Sub KNVWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KNVWebsiteToolStripMenuItem.Click
        objweb.showKNVWebsite()
    End Sub

    Private Sub PCBISToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCBISToolStripMenuItem.Click
        objweb.showPCBIS()
    End Sub

    Private Sub VLBWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VLBWebsiteToolStripMenuItem.Click
        objweb.showVLBWebsite()
    End Sub
    Private Sub EinstellungenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmi_Einstellungen.Click
        openSettings()
    End Sub

    Private Sub SupportticketAuslösenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportticketAuslösenToolStripMenuItem1.Click
        openSupportTicket()
    End Sub

    Private Sub FernwartungStartenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FernwartungStartenToolStripMenuItem1.Click
        openFernwartung()
    End Sub

    Private Sub GALRIVIKBeendenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GALRIVIKBeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ShortcutsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortcutsToolStripMenuItem.Click
        showShortcuts()
    End Sub

    Private Sub StapelverarbeitungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StapelverarbeitungToolStripMenuItem.Click
        showISBNStapel()
    End Sub

    Private Sub InKundenmodusWechselnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InKundenmodusWechselnToolStripMenuItem.Click
        SwitchUser()
    End Sub

    Private Sub InKundenmodusWechselnToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InKundenmodusWechselnToolStripMenuItem1.Click
        ' Switches straight to customer mode without the authentication dialog used by SwitchUser,
        ' then updates visibility.
        GlobaleVariablen.setBenutzermodus(Benutzergruppenmodus.Kunde)
        Grunddaten.Benutzergruppenmodus.setVisibility(Me)
    End Sub

    Private Sub BestellbuchÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BestellbuchÖffnenToolStripMenuItem.Click
        showBestellmodul()
    End Sub
    Private Sub ÜberGALRIVIKToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberGALRIVIKToolStripMenuItem1.Click
        showAboutPage()
    End Sub

    Private Sub DetaillansichtToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetaillansichtToolStripMenuItem1.Click
        setAnsicht_Einzel()
    End Sub

    Private Sub ListenansichtToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListenansichtToolStripMenuItem1.Click
        setAnsicht_Liste()
    End Sub

    Private Sub SpaltenansichtToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpaltenansichtToolStripMenuItem1.Click
        setAnsicht_Spalten()
    End Sub

    Private Sub CoveransichtToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoveransichtToolStripMenuItem1.Click
        setAnsicht_SlideShow()
    End Sub
    ''' <summary>
    ''' Does nothing unless orders are active and the built-in order program is used. The wait
    ''' display is started before the overview is shown.
    ''' </summary>
    Private Sub showBestellmodul()
        If Grunddaten.SettingsOrder.ActivateOrders AndAlso Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then
            objUtil.setlocation(Bestelluebersicht, Me)
            WaitHandler.show(Bestelluebersicht)
            Bestelluebersicht.Show(False)
        End If
    End Sub
    ''' <summary>
    ''' A setting decides whether the extended or the plain batch form is used. Both are shown
    ''' modally, so this returns only after the form closes.
    ''' </summary>
    Private Sub showISBNStapel()
        Dim isbnFrm As LightForm
        If Grunddaten.Allgemein.UseISBNStapelErweitert Then isbnFrm = New ISBNStapel2(Me, objUtil) _
        Else isbnFrm = New ISBNStapel(Me, objUtil)
        objUtil.setlocation(isbnFrm, Me)
        isbnFrm.ShowDialog()
        isbnFrm = Nothing
    End Sub
    Private Sub showShortcuts()
        Dim ueb As New Shortcuts
        objUtil.setlocation(ueb, Me)
        ueb.Show(0)
    End Sub
    Private Sub showAboutPage()
        Dim ueb As New About
        objUtil.setlocation(ueb, Me)
        ueb.Show()
        ueb = Nothing
    End Sub

    ''' <summary>
    ''' With a non-empty cart, the pop-up only offers to park it. With an empty cart, it lists
    ''' parked carts found in the cart folder as entries of an unpark submenu. A parked file is one
    ''' whose path contains the cart file's name followed by "_P_". For example, a save path ending
    ''' in "cart.xml" matches "cart.xml_P_1". GetFiles throws if the folder does not exist. If
    ''' nothing is offered, a short notice appears in place of the pop-up.
    ''' </summary>
    Private Sub cmd_Einparken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_EinparkenAusparken.Click
        Dim popMenue As New Quatero.Basis.Forms.PopUp(cmd_EinparkenAusparken)
        Dim popMenueItem As New Quatero.Basis.Forms.PopUpMenuItem("Ausparken")

        Dim showPopUp As Boolean = False
        Dim showPopUpMenuItem As Boolean

        If ArtikelHandler.Warenkorb.Count > 0 Then
            popMenue.AddItem("Einparken", AddressOf ArtikelHandler.Einparken)
            showPopUp = True
        Else
            Dim files As String() = IO.Directory.GetFiles(IO.Path.GetDirectoryName(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb))

            For Each file As String In files
                If file.Contains(IO.Path.GetFileName(ObjectHandler.Grunddaten.Allgemein.SpeicherpfadWarenkorb) & "_P_") Then
                    popMenueItem.AddItem(file, AddressOf Ausparken)
                    showPopUp = True
                    showPopUpMenuItem = True
                End If
            Next
        End If

        If showPopUpMenuItem Then popMenue.AddItemMenue(popMenueItem)
        If showPopUp Then popMenue.Show() Else objUtil.showPushInfo("Es wurden keine ein- bzw. auszuparkenden Warenkörbe gefunden.", 5)
    End Sub
    ''' <summary>
    ''' Passes the clicked entry's text form to ArtikelHandler.Ausparken.
    ''' </summary>
    Private Sub Ausparken(ByVal Sender As Object, ByVal e As System.EventArgs)
        ArtikelHandler.Ausparken(Sender.ToString)
    End Sub

    Private Sub tsmi_Kundenverwaltung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_Kundenverwaltung.Click
        Extensions.Kundenverwaltung.OpenKundenVerwaltung()
    End Sub

    Private Sub AppStoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppStoreToolStripMenuItem.Click
        Dim appStoreFrm As New AppStore
        objUtil.setlocation(appStoreFrm, Me)
        appStoreFrm.Show(0, 2)
    End Sub

    Private Sub GefälltMirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GefälltMirToolStripMenuItem.Click
        ' Opens a fixed web page through a new clsWeb bound to this form.
        Dim objWeb As New clsWeb(Me, objUtil)
        objWeb.showWebsite("http://www.facebook.com/example.page", False)
    End Sub
End Class
