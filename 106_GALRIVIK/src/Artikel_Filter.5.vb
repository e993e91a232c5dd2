' Builds and runs the article search's criteria panel. The setControls routines fill FlowPanelKrit
' with label/field pairs for one source, and each field takes its TabIndex from getTabIndex(True).
' The arrow-key handler walks those TabIndex values, treating getTabIndex(False) - 1 as the last
' field. Almost every edit, selection or key press in a criteria field clears MainForm.Suchbegriff
' and calls objSuchString.StichwortBasteln, so the search string always reflects the current
' criteria. F2, the register button and a one-shot timer all go through
' checkAktiveDatabasesForRegister to RegisterHolen, using the text box that AutoRegisterInit last
' stored in ctlLastFocusRegister.
Imports System.Data.SqlTypes
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.StartPanel
Imports Quatero.Controls.Tools

Partial Public Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm


    ''' <summary>
    ''' The order of the AddRange calls sets both where each pair appears in the flow panel and,
    ''' through the getTabIndex(True) call after each one, the order that arrow-key navigation
    ''' follows. Moving a block moves the field in both.
    ''' </summary>
    Private Sub setControlsBuchfreund()

        ' Only the input field gets a TabIndex here, not its label. setActiveControlViaTabIndex
        ' later finds fields in FlowPanelKrit by exactly these numbers.
        FlowPanelKrit.Controls.AddRange(New Control() {lblVolltext, Volltext_filter})
        Volltext_filter.TabIndex = getTabIndex(True)

        ' Autor
        FlowPanelKrit.Controls.AddRange(New Control() {lblAutor, Autor_Filter})
        Autor_Filter.TabIndex = getTabIndex(True)

        ' Titel
        FlowPanelKrit.Controls.AddRange(New Control() {lblTitel, Titel_Filter})
        Titel_Filter.TabIndex = getTabIndex(True)

        ' ISBN
        FlowPanelKrit.Controls.AddRange(New Control() {lblISBN, ISBN_Filter})
        ISBN_Filter.TabIndex = getTabIndex(True)
    End Sub

    ''' <summary>
    ''' Seven pairs are always added, and Ort_Filter is added as an eighth unless isBelletra is
    ''' True. A call without the argument therefore gets Ort: isBelletra = False gives 16 controls,
    ''' True gives 14. The ISBN field here sits under lbl_ISBN_EAN rather than lblISBN.
    ''' </summary>
    Private Sub setControlsBelletraWebserviceAngebote(Optional isBelletra As Boolean = False)


        FlowPanelKrit.Controls.AddRange(New Control() {lblVolltext, Volltext_filter})
        Volltext_filter.TabIndex = getTabIndex(True)

        FlowPanelKrit.Controls.AddRange(New Control() {lblArtikelNummer, ArtikelNr_Filter})
        ArtikelNr_Filter.TabIndex = getTabIndex(True)

        FlowPanelKrit.Controls.AddRange(New Control() {lbl_ISBN_EAN, ISBN_Filter})
        ISBN_Filter.TabIndex = getTabIndex(True)

        ' Titel
        FlowPanelKrit.Controls.AddRange(New Control() {lblTitel, Titel_Filter})
        Titel_Filter.TabIndex = getTabIndex(True)

        ' Autor
        FlowPanelKrit.Controls.AddRange(New Control() {lblAutor, Autor_Filter})
        Autor_Filter.TabIndex = getTabIndex(True)


        ' Verlag
        FlowPanelKrit.Controls.AddRange(New Control() {lblVerlag, Verlag_Filter})
        Verlag_Filter.TabIndex = getTabIndex(True)

        FlowPanelKrit.Controls.AddRange(New Control() {lblBesonderheiten, Besonderheiten_Filter})
        Besonderheiten_Filter.TabIndex = getTabIndex(True)

        ' The Ort field is shown only for the non-Belletra offers source.
        If isBelletra = False Then
            FlowPanelKrit.Controls.AddRange(New Control() {lblOrt, Ort_Filter})
            Ort_Filter.TabIndex = getTabIndex(True)
        End If
    End Sub


    ''' <summary>
    ''' Uses six pairs and no Ort field. Customer number and customer group take the place of the
    ''' article number, author and publisher fields of the offers layout.
    ''' </summary>
    Private Sub setControlsBelletraWebserviceGesuche()


        FlowPanelKrit.Controls.AddRange(New Control() {lblVolltext, Volltext_filter})
        Volltext_filter.TabIndex = getTabIndex(True)

        FlowPanelKrit.Controls.AddRange(New Control() {lbl_ISBN_EAN, ISBN_Filter})
        ISBN_Filter.TabIndex = getTabIndex(True)

        ' Titel
        FlowPanelKrit.Controls.AddRange(New Control() {lblTitel, Titel_Filter})
        Titel_Filter.TabIndex = getTabIndex(True)


        ' KundenNr
        FlowPanelKrit.Controls.AddRange(New Control() {lblKundenNr, KundenNr_Filter})
        KundenNr_Filter.TabIndex = getTabIndex(True)

        ' KundenGruppe
        FlowPanelKrit.Controls.AddRange(New Control() {lblKundenGruppe, Kundengruppe_Filter})
        Kundengruppe_Filter.TabIndex = getTabIndex(True)


        FlowPanelKrit.Controls.AddRange(New Control() {lblBesonderheiten, Besonderheiten_Filter})
        Besonderheiten_Filter.TabIndex = getTabIndex(True)

    End Sub


    ''' <summary>
    ''' The BookLooker layout is not built here. The criteria object gets this form and adds its own
    ''' controls.
    ''' </summary>
    Private Sub setControlsBookLooker()
        objBookLookerKrit.setControls(Me)
    End Sub

    ''' <summary>
    ''' SelectedIndex &gt; 0 means a specific Amazon search index was picked, so the general Amazon
    ''' layout is used. Index 0 and -1 (nothing selected) both fall to the book layout. For example,
    ''' a cleared SearchIndex_Filter (-1) gets setControlsAMAZON_BOOK.
    ''' </summary>
    Private Sub setControlsAmazonLeer()
        If SearchIndex_Filter.SelectedIndex > 0 Then
            objAmazonKrit.setControls(Me)
        Else
            objAmazonKrit.setControlsAMAZON_BOOK(Me)

        End If
    End Sub

    ''' <summary>
    ''' Plain wrapper around m_Suchbegriff with no checks. It is not the MainForm.Suchbegriff text
    ''' box that the change handlers below clear.
    ''' </summary>
    Public Property Suchbegriff() As String
        Get
            Return m_Suchbegriff
        End Get
        Set(ByVal Value As String)
            m_Suchbegriff = Value
        End Set
    End Property

    ''' <summary>
    ''' The steps run in this order: clear the criteria, optionally clear the main search bar,
    ''' rebuild the search string from the now-empty criteria, then toggle the search for the
    ''' selected database.
    ''' </summary>
    Private Sub btnFilterLöschen_Click(sender As Object, e As EventArgs) Handles btnFilterLöschen.Click
        ' Fields come out disabled when the full-text option is checked. Checked → setEnabled =
        ' False, unchecked → True.
        FilterLeeren(Not MainForm.check_Volltext.Checked)

        If Grunddaten.Allgemein.ErgebisseLoeschenBeiFilterLeeren Then
            MainForm.ClearAndFocusSearchbar()
        End If

        ' Has to run after FilterLeeren, so that StichwortBasteln sees empty criteria and not the
        ' old values.
        StartCheckSuchbegriff()

        ' ToogleSuche is called with a fresh EventArgs and both flags False, for the database that
        ' getSelectedDB reports.
        MainForm.ToogleSuche(MainForm.getSelectedDB(), New EventArgs, False, False)
    End Sub


    ' leert alle Kriterien
    Public Sub FilterLeeren(setEnabled As Boolean)
        ' There are two loops because Controls lists only direct children, so the fields inside
        ' FlowPanelKrit need their own pass. TypeName matches the exact runtime type name, so
        ' other subclasses are skipped. EvrovanTextBox must derive from TextBox for the DirectCast to
        ' succeed.
        For Each ctl As Control In Me.Controls
            ' Both text box types get their Text emptied and their Enabled state set from the
            ' argument.
            If TypeName(ctl) = "TextBox" Or TypeName(ctl) = "EvrovanTextBox" Then
                DirectCast(ctl, TextBox).Text = ""
                ctl.Enabled = setEnabled
            End If
            If TypeName(ctl) = "ComboBox" Then
                ' Text is emptied before SelectedIndex is reset, so typed text that matches no
                ' list item is removed too. The guard skips the assignment when the text is
                ' already empty.
                If ctl.Text <> "" Then DirectCast(ctl, ComboBox).Text = ""
                DirectCast(ctl, ComboBox).SelectedIndex = -1
                ctl.Enabled = setEnabled
            End If
        Next ctl

        ' The second pass applies the same rules to the panel's direct children. Controls nested
        ' deeper in either container are reached by neither loop.
        For Each Control As Control In FlowPanelKrit.Controls
            If TypeName(Control) = "TextBox" Or TypeName(Control) = "EvrovanTextBox" Then
                DirectCast(Control, TextBox).Text = ""
                Control.Enabled = setEnabled
            End If
            If TypeName(Control) = "ComboBox" Then
                If Control.Text <> "" Then DirectCast(Control, ComboBox).Text = ""
                DirectCast(Control, ComboBox).SelectedIndex = -1
                Control.Enabled = setEnabled
            End If
        Next Control

        ' These language combos are reset here by name, whatever their location or type name. This
        ' sets only the selection, not Enabled. Any of them that were already cleared in a loop
        ' are simply reset again.
        Sprache_Filter_KNV.SelectedIndex = -1
        Sprache_Filter_Bratavan.SelectedIndex = -1
        Sprache_Filter_Umbreit.SelectedIndex = -1
        Sprache_Filter_VLB.SelectedIndex = -1
        Sprache_Filter_ZVAB.SelectedIndex = -1

        ' CheckedListBox controls are skipped by both loops, because their TypeName is neither
        ' TextBox nor ComboBox.
        initCheckedListBox()

    End Sub

    ''' <summary>
    ''' Sizes follow MainForm's sfh_ArtikelFilter, not this form's own new size. For example, a
    ''' height of 400 gives a group of 398 and a flow panel of 348.
    ''' </summary>
    Private Sub Artikel_Filter_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        groupFilter.Height = MainForm.sfh_ArtikelFilter.Height - 2
        FlowPanelKrit.Height = groupFilter.Height - 50
    End Sub


    ''' <summary>
    ''' Each click flips the sort direction and the icon together. Starting from False, one click
    ''' sets True and shows sort_up, and a second click returns to False and sort_down.
    ''' </summary>
    Private Sub btnSort_Click(sender As Object, e As EventArgs) Handles btnSort.Click
        If SortierungAufsteigend = True Then
            SortierungAufsteigend = False
            btnSort.Image = My.Resources.sort_down
        Else
            SortierungAufsteigend = True
            btnSort.Image = My.Resources.sort_up
        End If
    End Sub

    ''' <summary>
    ''' Shared KeyDown handler for nearly all criteria fields. It does three things in order:
    ''' arrow-key navigation between fields, rebuilding the search string, and passing the key on to
    ''' MainForm.CheckKeyForSearch.
    ''' </summary>
    Private Sub SucheStarten(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _
     Autor_Filter.KeyDown, Sortierung_Filter.KeyDown, AlterBis_Filter.KeyDown, AlterVon_Filter.KeyDown, _
     JahrBis_Filter.KeyDown, JahrVon_Filter.KeyDown, Warengruppe_Filter.KeyDown, Sachgruppe_Filter.KeyDown, _
     EAN_Filter.KeyDown, ISBN_Filter.KeyDown, Sprache_Filter.KeyDown, Titel_Filter.KeyDown, _
     Schlagwort_Filter.KeyDown, Reihe_Filter.KeyDown, Stichwort_Filter.KeyDown, Verlag_Filter.KeyDown, PreisBis_Filter.KeyDown,
     PreisVon_Filter.KeyDown, Untertitel_Filter.KeyDown, Reihenkzl_Filter.KeyDown, KoeNr_Filter.KeyDown, KNVNr_Filter.KeyDown, WarengruppeBis.KeyDown, WarengruppeVon.KeyDown, Meldeschluessel_Filter.KeyDown,
     AllgemeineSuche_Filter.KeyDown, StichwortPhonetisch.KeyDown, AutorPhonetisch_Filter.KeyDown, Autorteile_Filter.KeyDown,
     Titelart_Filter.KeyDown, Band_Filter.KeyDown, Einband_Filter.KeyDown, MassstabVon_Filter.KeyDown,
     Sprachschluessel_Filter.KeyDown, Laenderkennschluessel_Filter.KeyDown, DDCSachgruppe_Filter.KeyDown, Produktform_Filter.KeyDown,
     Einschraenkung_Filter.KeyDown, Erscheinungsjahr_Filter.KeyDown, Teilschlagwort_Filter.KeyDown, Schlagwortkette_Filter.KeyDown,
     BSBestellNr_Filter.KeyDown, Auslieferung_Filter.KeyDown, Zugangsdatum_Bis_Filter.KeyDown, MassstabBis_Filter.KeyDown, Erscheinungsjahr_bis_Filter.KeyDown,
     Erscheinungsjahr_von_Filter.KeyDown, Zugangsdatum_von_Filter.KeyDown, Aenderungsdatum_von_Filter.KeyDown, Aenderungsdatum_bis_Filter.KeyDown, SearchIndex_Filter.KeyDown,
     Kondition_Filter.KeyDown, Brand_Filter.KeyDown, City_Filter.KeyDown, Composer_Filter.KeyDown, Conductor_Filter.KeyDown, Hersteller_Filter.KeyDown, MusicLabel_Filter.KeyDown,
     AudienceRating_Filter.KeyDown, Director_Filter.KeyDown, Artist_Filter.KeyDown, Volltext_filter.KeyDown, Schulbuchnummer_Filter.KeyDown, Sprache_Filter_KNV.KeyDown, Sprache_Filter_Bratavan.KeyDown, Sprache_Filter_VLB.KeyDown,
     cmb_KOE_Warengruppenindex.KeyDown, cmb_KOE_Warengruppe.KeyDown, Titelkategorisierung_Filter.KeyDown, Warengruppenindex_Filter.KeyDown, UmbreitNr_Filter.KeyDown, cmb_UmbreitEinschraenkung.KeyDown,
     EbookFormat_Filter.KeyDown, EbookKopierschutz_Filter.KeyDown, EbookVerkaufsrecht_Filter.KeyDown, Sprache_Filter_Umbreit.KeyDown, ArtikelNr_Filter.KeyDown, Besonderheiten_Filter.KeyDown, KundenNr_Filter.KeyDown, Kundengruppe_Filter.KeyDown, Ort_Filter.KeyDown, ProduktFormVLB_Filter.KeyDown


        ' Text boxes move with Up/Down. Combo boxes use Left/Right instead, because Up/Down in a
        ' ComboBox change its selected item.
        If e.KeyCode = Keys.Up And TypeName(sender) <> "ComboBox" Then
            Try
                Dim i As Integer
                ' Moving up goes to the previous TabIndex and wraps from the first field to the
                ' last. TabIndex 3 goes to 2, and TabIndex 0 gives i = -1, which jumps to
                ' getTabIndex(False) - 1.
                i = DirectCast(sender, Control).TabIndex - 1
                If i = -1 Then
                    setActiveControlViaTabIndex(getTabIndex(False) - 1)
                    ' Exit Try only leaves the block, because the jump has already been made. The
                    ' empty Catch swallows any failure, such as a sender that is not a Control.
                    Exit Try
                Else
                    setActiveControlViaTabIndex(i)
                End If
            Catch ex As Exception

            End Try

        ElseIf e.KeyCode = Keys.Down And TypeName(sender) <> "ComboBox" Then
            ' Moving down from the last field wraps to TabIndex 0. Otherwise a simulated Tab moves
            ' focus along the form's normal tab order.
            If DirectCast(sender, Control).TabIndex = getTabIndex(False) - 1 Then
                setActiveControlViaTabIndex(0)
            Else
                SendKeys.Send("{TAB}")
            End If
        ElseIf e.KeyCode = Keys.Left And TypeName(sender) = "ComboBox" Then
            ' Same wrap-to-last logic as the Up branch, used for combo boxes with the Left key.
            Try
                Dim i As Integer
                i = DirectCast(sender, Control).TabIndex - 1
                If i = -1 Then
                    setActiveControlViaTabIndex(getTabIndex(False) - 1)
                    Exit Try
                Else
                    setActiveControlViaTabIndex(i)
                End If
            Catch ex As Exception

            End Try

        ElseIf e.KeyCode = Keys.Right And TypeName(sender) = "ComboBox" Then
            ' Same wrap-to-first logic as the Down branch, used for combo boxes with the Right
            ' key.
            If DirectCast(sender, Control).TabIndex = getTabIndex(False) - 1 Then
                setActiveControlViaTabIndex(0)
            Else
                SendKeys.Send("{TAB}")
            End If
        End If


        ' sender.name is resolved late-bound on the Object. For every field except ISBN and EAN,
        ' each key press rebuilds the search string. ISBN and EAN rebuild only on Enter. KeyDown
        ' fires before the typed character reaches the text, so this rebuild sees the text as it
        ' was before the key; the TextDurchEingabeGeaendert handlers then pick up the change.
        If sender.name <> Me.ISBN_Filter.Name And sender.name <> Me.EAN_Filter.Name Then
            DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
            objSuchString.StichwortBasteln()
        ElseIf e.KeyCode = Keys.Enter Then
            DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
            objSuchString.StichwortBasteln()
        End If


        ' Runs after the rebuild, so whatever MainForm does with this key sees the updated search
        ' string.
        MainForm.CheckKeyForSearch(e)


    End Sub

    ''' <summary>
    ''' Only direct children of FlowPanelKrit are searched. If no control has that index, nothing
    ''' happens. If several match, each gets Focus in turn and the last one keeps it; labels cannot
    ''' take focus, so for them Focus has no effect.
    ''' </summary>
    Private Sub setActiveControlViaTabIndex(index As Integer)


        For Each Control As Control In FlowPanelKrit.Controls
            If Control.TabIndex = index Then
                Control.Focus()
            End If
        Next Control

    End Sub

    ''' <summary>
    ''' Only F2 opens a lookup, and only for one source. With "all" selected, the first visible
    ''' source wins in the order KNV, VLB, Könemann, Bratavan. Otherwise the first checked source wins,
    ''' in the same order.
    ''' </summary>
    Private Sub checkAktiveDatabasesForRegister(ByVal sender As Object, ByVal e As KeyEventArgs, Optional autoRegister As Boolean = False)
        ' Any key other than F2 returns at once. The button and the timer pass a made-up F2
        ' KeyEventArgs to get past this test.
        If e.KeyCode = Keys.F2 Then
            ' In both branches a source counts when either of its two buttons qualifies (KNV or
            ' KNVBG, VLB or VLB_Schulbuch). If no source qualifies, no lookup window is opened.
            With MainForm
                If .cmd_Alle.Checked = True Then
                    If .cmd_KNV.Visible = True Or .cmd_KNVBG.Visible = True Then
                        RegisterHolen("KNV", sender, autoRegister)
                    ElseIf .cmd_VLB.Visible = True Or .cmd_VLB_Schulbuch.Visible = True Then
                        RegisterHolen("VLB", sender, autoRegister)
                    ElseIf .cmd_KOE.Visible = True Then
                        RegisterHolen("KOE", sender, autoRegister)
                    ElseIf .cmd_Bratavan.Visible = True Then
                        RegisterHolen("Bratavan", sender, autoRegister)
                    End If
                Else
                    If .cmd_KNV.Checked = True Or .cmd_KNVBG.Checked = True Then
                        RegisterHolen("KNV", sender, autoRegister)
                    ElseIf .cmd_VLB.Checked = True Or .cmd_VLB_Schulbuch.Checked = True Then
                        RegisterHolen("VLB", sender, autoRegister)
                    ElseIf .cmd_KOE.Checked = True Then
                        RegisterHolen("KOE", sender, autoRegister)
                    ElseIf .cmd_Bratavan.Checked = True Then
                        RegisterHolen("Bratavan", sender, autoRegister)
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens one lookup window for the field in sender. It sets the window's title and database,
    ''' starts the source-specific search with that field's code, and then places the window under
    ''' the field. Art must be one of the four strings passed by checkAktiveDatabasesForRegister.
    ''' </summary>
    Private Sub RegisterHolen(ByVal Art As String, ByVal sender As Object, ByVal autoRegister As Boolean)
        Dim Registerfeld As String
        Dim vlbRegisterfeld As clsVLBAPI.RegisterSearchArea
        ' sender must be a TextBox, or this DirectCast throws. ctlLastFocusRegister is always
        ' stored as a TextBox, so the button and timer paths meet this.
        Dim ctlRegister As New Register(DirectCast(sender, TextBox).Text)

        ' The window keeps a reference to the field it was opened from.
        ctlRegister.TextBoxReference = sender

        If Art = "VLB" Then
            ' VLB uses an enum area rather than a string code. The search text is read again from
            ' the field through the Control cast.
            vlbRegisterfeld = getVLBRegisterFeld(sender)
            ctlRegister.Text = "Registersuche: VLB"
            ctlRegister.RegisterDatenbank = RegisterDB.VLB
            ctlRegister.startVLBSuche(CType(sender, Control).Text, vlbRegisterfeld)


        ElseIf Art = "KNV" Then
            ' For a field without a KNV mapping, getKNVRegisterFeld returns Nothing, and that
            ' Nothing is passed on to startKNVSuche unchanged.
            Registerfeld = getKNVRegisterFeld(sender)
            ctlRegister.Text = "Registersuche: KNV"
            ctlRegister.RegisterDatenbank = RegisterDB.KNV
            ctlRegister.startKNVSuche(CType(sender, Control).Text, Registerfeld)

        ElseIf Art = "KOE" Then
            ' Könemann goes through the Bratavan lookup and Bratavan field codes. It differs from the
            ' Bratavan branch only in the window title and the third argument True.
            ctlRegister.Text = "Registersuche: Könemann"
            Registerfeld = getBratavanRegisterFeld(sender)
            ctlRegister.RegisterDatenbank = RegisterDB.Bratavan
            ctlRegister.startBratavanSuche(CType(sender, Control).Text, Registerfeld, True)

        ElseIf Art = "Bratavan" Then
            Registerfeld = getBratavanRegisterFeld(sender)
            ctlRegister.Text = "Registersuche: Bratavan"
            ctlRegister.RegisterDatenbank = RegisterDB.Bratavan
            ctlRegister.startBratavanSuche(CType(sender, Control).Text, Registerfeld, False)

        End If


        ' Placement is computed after the search has been started, from MainForm, the originating
        ' field and the window itself.
        Dim Location = objUtil.getLocationUnderFilter(MainForm, CType(sender, Control), ctlRegister)

        ctlRegister.Location = Location


    End Sub
    ''' <summary>
    ''' Uses the text box that last received a key in AutoRegisterInit. If no such key has come yet,
    ''' the click does nothing.
    ''' </summary>
    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        If Not ctlLastFocusRegister Is Nothing Then
            checkAktiveDatabasesForRegister(ctlLastFocusRegister, New KeyEventArgs(Keys.F2), False)
        End If
    End Sub

    ''' <summary>
    ''' Fields are matched by control Name. Warengruppe depends on a setting: WarengruppeNeu = True
    ''' gives "WGNeu", otherwise "WG". Any other field falls through to Nothing.
    ''' </summary>
    Private Function getKNVRegisterFeld(ByVal sender As Object) As String
        Select Case DirectCast(sender, Control).Name
            Case Autor_Filter.Name
                Return "Autor"
            Case Band_Filter.Name
                Return "Band"
            Case EAN_Filter.Name
                Return "EAN"
            Case Einband_Filter.Name
                Return "Einband"
            Case Erscheinungsjahr_Filter.Name
                Return "Erschjahr"
            Case ISBN_Filter.Name
                Return "ISBN"
            Case Schlagwort_Filter.Name
                Return "Schlagwort"
            Case Stichwort_Filter.Name
                Return "Stichwort"
            Case Titel_Filter.Name
                Return "Titel"
            Case Reihe_Filter.Name
                Return "Reihentitel"
            Case Verlag_Filter.Name
                Return "Verlag"
            Case Warengruppe_Filter.Name
                If Grunddaten.KNVZugang.WarengruppeNeu = True Then
                    Return "WGNeu"
                Else
                    Return "WG"
                End If

        End Select
        Return Nothing
    End Function


    ''' <summary>
    ''' ISBN and EAN both map to Identifier, and Teilschlagwort and Schlagwort both map to
    ''' Schlagwort. An unmapped field leaves the function without a Return, so it yields the enum's
    ''' default zero value.
    ''' </summary>
    Private Function getVLBRegisterFeld(ByVal sender As Object) As clsVLBAPI.RegisterSearchArea
        Select Case DirectCast(sender, Control).Name
            Case Autor_Filter.Name
                Return clsVLBAPI.RegisterSearchArea.Autor
            Case EAN_Filter.Name, ISBN_Filter.Name
                Return clsVLBAPI.RegisterSearchArea.Identifier
            Case Teilschlagwort_Filter.Name, Schlagwort_Filter.Name
                Return clsVLBAPI.RegisterSearchArea.Schlagwort
            Case Titel_Filter.Name
                Return clsVLBAPI.RegisterSearchArea.Titel
            Case Reihe_Filter.Name
                Return clsVLBAPI.RegisterSearchArea.Reihe
            Case Verlag_Filter.Name
                Return clsVLBAPI.RegisterSearchArea.Verlag
        End Select
    End Function

    ''' <summary>
    ''' Two-letter codes are used for both the Bratavan and the Könemann lookups. Titel, Band, EAN,
    ''' ISBN and the other fields have no case here, so they yield Nothing.
    ''' </summary>
    Private Function getBratavanRegisterFeld(ByVal sender As Object) As String
        Select Case DirectCast(sender, Control).Name
            Case Autor_Filter.Name
                Return "AU"
            Case Schlagwort_Filter.Name
                Return "SK"
            Case Stichwort_Filter.Name
                Return "ST"
            Case Reihe_Filter.Name
                Return "RE"
            Case Verlag_Filter.Name
                Return "VL"

            Case Warengruppe_Filter.Name

                Return "WG"
        End Select
    End Function

    ''' <summary>
    ''' This mapping differs from the Bratavan one: Schlagwort gives "SW" instead of "SK", Titel is
    ''' mapped to "TI", and "RE" comes from Reihenkzl_Filter rather than Reihe_Filter. Unmapped
    ''' fields yield Nothing.
    ''' </summary>
    Private Function getKOERegisterfeld(ByVal sender As Object) As String
        Select Case DirectCast(sender, Control).Name
            Case Autor_Filter.Name
                Return "AU"
            Case Schlagwort_Filter.Name
                Return "SW"
            Case Stichwort_Filter.Name
                Return "ST"
            Case Titel_Filter.Name
                Return "TI"
            Case Reihenkzl_Filter.Name
                Return "RE"
            Case Verlag_Filter.Name
                Return "VL"
        End Select
    End Function
    ''' <summary>
    ''' Handles KeyDown for exactly the twelve fields that getKNVRegisterFeld maps. In both branches
    ''' it stores the field for the register button. With auto-register on, each key restarts the
    ''' countdown, so the lookup opens only after typing pauses for the set time.
    ''' </summary>
    Private Sub AutoRegisterInit(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Autor_Filter.KeyDown _
       , Band_Filter.KeyDown,
     EAN_Filter.KeyDown, Einband_Filter.KeyDown, Erscheinungsjahr_Filter.KeyDown,
     ISBN_Filter.KeyDown, Schlagwort_Filter.KeyDown, Stichwort_Filter.KeyDown, Titel_Filter.KeyDown, Reihe_Filter.KeyDown, Verlag_Filter.KeyDown, Warengruppe_Filter.KeyDown


        If Grunddaten.Allgemein.showAutoRegister = True Then
            ctlLastFocusRegister = DirectCast(sender, TextBox)
            ' Stopping first cancels the countdown from the previous key. This is also why a
            ' setting of "0" still leaves no timer running.
            TimerRegister.Stop()
            ' A value of 0 turns off the automatic lookup while the field is still stored.
            ' Otherwise the seconds become milliseconds: 2 gives an Interval of 2000.
            If Grunddaten.Allgemein.showAutoRegisterAfterSeconds.ToString = "0" Then Exit Sub
            TimerRegister.Interval = Grunddaten.Allgemein.showAutoRegisterAfterSeconds * 1000
            TimerRegister.Start()
        Else
            ctlLastFocusRegister = DirectCast(sender, TextBox)
        End If




    End Sub

    ''' <summary>
    ''' The timer fires once per countdown. The lookup opens only if the stored field still has
    ''' focus, so moving to another field cancels it without a separate check.
    ''' </summary>
    Private Sub TimerRegister_Tick(sender As Object, e As EventArgs) Handles TimerRegister.Tick
        If ctlLastFocusRegister.Focused = True Then
            checkAktiveDatabasesForRegister(ctlLastFocusRegister, New KeyEventArgs(Keys.F2), False)
        End If

        ' Stopping after the check keeps the timer from firing again every Interval. Only the next
        ' key press in AutoRegisterInit restarts it.
        TimerRegister.Stop()
    End Sub

    ''' <summary>
    ''' Always focuses Stichwort_Filter, whatever the tab order. getFirstFilterControl instead looks
    ''' for TabIndex 0.
    ''' </summary>
    Public Sub setFocusFirstKrit()
        Stichwort_Filter.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds after text changes made by input (TextDurchEingabeGeaendert), and after plain
    ''' TextChanged on a few fields and the extended-search check box. Clearing MainForm.Suchbegriff
    ''' before StichwortBasteln is the same two-step pair that StartCheckSuchbegriff and the other
    ''' change handlers run.
    ''' </summary>
    Private Sub CheckStichwort(ByVal sender As Object, ByVal e As EventArgs) Handles _
        AllgemeineSuche_Filter.TextDurchEingabeGeaendert, Autor_Filter.TextDurchEingabeGeaendert, AlterBis_Filter.TextDurchEingabeGeaendert, AlterVon_Filter.TextDurchEingabeGeaendert,
        JahrBis_Filter.TextDurchEingabeGeaendert, JahrVon_Filter.TextDurchEingabeGeaendert, Warengruppe_Filter.TextDurchEingabeGeaendert, Sachgruppe_Filter.TextDurchEingabeGeaendert, EAN_Filter.TextDurchEingabeGeaendert,
        ISBN_Filter.TextDurchEingabeGeaendert, Sprache_Filter.TextDurchEingabeGeaendert,
        Titel_Filter.TextDurchEingabeGeaendert, Schlagwort_Filter.TextDurchEingabeGeaendert, Reihe_Filter.TextDurchEingabeGeaendert, Stichwort_Filter.TextDurchEingabeGeaendert, Verlag_Filter.TextDurchEingabeGeaendert,
        PreisBis_Filter.TextDurchEingabeGeaendert, PreisVon_Filter.TextDurchEingabeGeaendert, Untertitel_Filter.TextDurchEingabeGeaendert,
        Reihenkzl_Filter.TextDurchEingabeGeaendert, KoeNr_Filter.TextDurchEingabeGeaendert, KNVNr_Filter.TextDurchEingabeGeaendert,
        WarengruppeBis.TextDurchEingabeGeaendert, WarengruppeVon.TextDurchEingabeGeaendert,
        Meldeschluessel_Filter.TextDurchEingabeGeaendert, StichwortPhonetisch.TextDurchEingabeGeaendert, AutorPhonetisch_Filter.TextDurchEingabeGeaendert,
        Autorteile_Filter.TextDurchEingabeGeaendert, Titelart_Filter.TextDurchEingabeGeaendert, Band_Filter.TextDurchEingabeGeaendert, Einband_Filter.TextDurchEingabeGeaendert, MassstabVon_Filter.TextDurchEingabeGeaendert,
        Sprachschluessel_Filter.TextDurchEingabeGeaendert, Laenderkennschluessel_Filter.TextDurchEingabeGeaendert, DDCSachgruppe_Filter.TextDurchEingabeGeaendert,
        Erscheinungsjahr_Filter.TextDurchEingabeGeaendert, Teilschlagwort_Filter.TextDurchEingabeGeaendert, Schlagwortkette_Filter.TextDurchEingabeGeaendert,
        BSBestellNr_Filter.TextDurchEingabeGeaendert, Zugangsdatum_Bis_Filter.TextDurchEingabeGeaendert, MassstabBis_Filter.TextDurchEingabeGeaendert, Erscheinungsjahr_bis_Filter.TextChanged, Erscheinungsjahr_bis_Filter.TextDurchEingabeGeaendert,
        Erscheinungsjahr_von_Filter.TextChanged, Erscheinungsjahr_von_Filter.TextDurchEingabeGeaendert, Zugangsdatum_von_Filter.TextDurchEingabeGeaendert, Aenderungsdatum_von_Filter.TextDurchEingabeGeaendert, Aenderungsdatum_bis_Filter.TextDurchEingabeGeaendert,
        Brand_Filter.TextDurchEingabeGeaendert, City_Filter.TextDurchEingabeGeaendert, Composer_Filter.TextDurchEingabeGeaendert, Conductor_Filter.TextDurchEingabeGeaendert, Hersteller_Filter.TextDurchEingabeGeaendert, MusicLabel_Filter.TextDurchEingabeGeaendert,
        AudienceRating_Filter.TextDurchEingabeGeaendert, Director_Filter.TextDurchEingabeGeaendert, Artist_Filter.TextDurchEingabeGeaendert, Volltext_filter.TextDurchEingabeGeaendert, Schulbuchnummer_Filter.TextDurchEingabeGeaendert, check_ErweiterteSuche.CheckedChanged, Warengruppenindex_Filter.TextChanged, UmbreitNr_Filter.TextChanged, ArtikelNr_Filter.TextDurchEingabeGeaendert,
        Besonderheiten_Filter.TextDurchEingabeGeaendert, KundenNr_Filter.TextDurchEingabeGeaendert, Kundengruppe_Filter.TextDurchEingabeGeaendert, Ort_Filter.TextDurchEingabeGeaendert


        DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
        objSuchString.StichwortBasteln()

    End Sub


    ''' <summary>
    ''' Combo selections rebuild the search string as soon as the index changes.
    ''' </summary>
    Private Sub Sortierung_Filter_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        Sortierung_Filter.SelectedIndexChanged, cmb_KOE_Warengruppe.SelectedIndexChanged, cmb_KOE_Warengruppenindex.SelectedIndexChanged, Titelart_Filter2.SelectedIndexChanged, Kondition_Filter.SelectedIndexChanged

        DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
        objSuchString.StichwortBasteln()
    End Sub

    ''' <summary>
    ''' These two fields rebuild only when focus leaves them, not on every change.
    ''' </summary>
    Private Sub Produktform_Filter_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Produktform_Filter.Leave, Einschraenkung_Filter.Leave

        DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
        objSuchString.StichwortBasteln()
    End Sub

    ''' <summary>
    ''' Some combos are wired to both a value event and a text or index event, so one user change
    ''' can run the rebuild twice. Running it twice gives the same string.
    ''' </summary>
    Private Sub Sortierung_Filter_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Titelkategorisierung_Filter.SelectedValueChanged, Sortierung_Filter.SelectedValueChanged, MusicFormat_Filter.SelectedIndexChanged, FilmFormat_Filter.SelectedIndexChanged, Medium_BookLooker_Filter.SelectedValueChanged, Sprache_Filter_KNV.SelectedValueChanged, Sprache_Filter_KNV.TextChanged,
        cmb_KOE_Warengruppe.SelectedValueChanged, cmb_KOE_Warengruppenindex.SelectedValueChanged,
        Sprache_Filter_Bratavan.SelectedValueChanged, Sprache_Filter_Bratavan.TextChanged, Sprache_Filter_VLB.SelectedValueChanged, Sprache_Filter_VLB.TextChanged, EbookFormat_Filter.SelectedValueChanged, EbookKopierschutz_Filter.SelectedValueChanged, EbookVerkaufsrecht_Filter.SelectedValueChanged, cmb_UmbreitEinschraenkung.SelectedIndexChanged, cmb_UmbreitEinschraenkung.SelectedValueChanged, Sprache_Filter_Umbreit.SelectedValueChanged, Sprache_Filter_Umbreit.TextChanged, ProduktFormVLB_Filter.SelectedIndexChanged, ProduktFormVLB_Filter.SelectedValueChanged


        DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
        objSuchString.StichwortBasteln()
    End Sub

    ''' <summary>
    ''' Both SearchIndex events run this, so one change can re-run SelectFilter. Focus is returned
    ''' to SearchIndex_Filter last, after SelectFilter and the rebuild have run.
    ''' </summary>
    Private Sub SearchIndex_Filter_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SearchIndex_Filter.SelectedValueChanged, SearchIndex_Filter.SelectedIndexChanged
        ' Amazon Index leeren
        SelectFilter(FilterModus.AMAZON, True)

        DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
        objSuchString.StichwortBasteln()

        SearchIndex_Filter.Focus()
    End Sub

    ''' <summary>
    ''' Public form of the clear-and-rebuild pair, for callers outside the change handlers, such as
    ''' the clear button.
    ''' </summary>
    Public Sub StartCheckSuchbegriff()
        DirectCast(MainForm.Suchbegriff, TextBox).Text = ""
        objSuchString.StichwortBasteln()
    End Sub

    ''' <summary>
    ''' Defaults to the panel's first child and then looks for a control with TabIndex 0. If several
    ''' match, the last one wins. Any exception inside the loop is swallowed, and the value found so
    ''' far is returned.
    ''' </summary>
    Public Function getFirstFilterControl() As Control
        getFirstFilterControl = FlowPanelKrit.Controls.Item(0)
        Try
            For i As Integer = 0 To FlowPanelKrit.Controls.Count
                If FlowPanelKrit.Controls.Item(i).TabIndex = 0 Then
                    getFirstFilterControl = FlowPanelKrit.Controls.Item(i)
                End If
            Next
        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Selecting all text on focus means the first keystroke replaces the old value rather than
    ''' appending to it.
    ''' </summary>
    Private Sub Meldeschluessel_Filter_MarginChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Meldeschluessel_Filter.GotFocus, WarengruppeVon.GotFocus, ISBN_Filter.GotFocus, EAN_Filter.GotFocus, Autor_Filter.GotFocus, Sprache_Filter.GotFocus, Titel_Filter.GotFocus, Verlag_Filter.GotFocus, Schlagwort_Filter.GotFocus, Untertitel_Filter.GotFocus, Sachgruppe_Filter.GotFocus, Warengruppe_Filter.GotFocus, Stichwort_Filter.GotFocus, PreisVon_Filter.GotFocus, PreisBis_Filter.GotFocus, JahrVon_Filter.GotFocus, JahrBis_Filter.GotFocus, AlterVon_Filter.GotFocus, AlterBis_Filter.GotFocus, WarengruppeBis.GotFocus, KoeNr_Filter.GotFocus, KNVNr_Filter.GotFocus, Reihenkzl_Filter.GotFocus, Reihe_Filter.GotFocus, AllgemeineSuche_Filter.GotFocus, StichwortPhonetisch.GotFocus, AutorPhonetisch_Filter.GotFocus, Autorteile_Filter.GotFocus, Titelart_Filter.GotFocus, Band_Filter.GotFocus, Einband_Filter.GotFocus, MassstabVon_Filter.GotFocus, Sprachschluessel_Filter.GotFocus, Laenderkennschluessel_Filter.GotFocus, DDCSachgruppe_Filter.GotFocus, Erscheinungsjahr_Filter.GotFocus, Teilschlagwort_Filter.GotFocus, Schlagwortkette_Filter.GotFocus, BSBestellNr_Filter.GotFocus, Auslieferung_Filter.GotFocus, Zugangsdatum_Bis_Filter.GotFocus, MassstabBis_Filter.GotFocus, Erscheinungsjahr_bis_Filter.GotFocus, Erscheinungsjahr_von_Filter.GotFocus, Zugangsdatum_von_Filter.GotFocus, Aenderungsdatum_von_Filter.GotFocus, Aenderungsdatum_bis_Filter.GotFocus, Brand_Filter.GotFocus, City_Filter.GotFocus, Composer_Filter.GotFocus, Conductor_Filter.GotFocus, Hersteller_Filter.GotFocus, MusicLabel_Filter.GotFocus, AudienceRating_Filter.GotFocus, Director_Filter.GotFocus, Artist_Filter.GotFocus, Volltext_filter.GotFocus, Titelkategorisierung_Filter_text.GotFocus, MusicFormat_Filter.GotFocus, FilmFormat_Filter.GotFocus, Schulbuchnummer_Filter.GotFocus, ArtikelNr_Filter.GotFocus, Besonderheiten_Filter.GotFocus, KundenNr_Filter.GotFocus, Kundengruppe_Filter.GotFocus
        DirectCast(sender, TextBox).SelectAll()
    End Sub


End Class
