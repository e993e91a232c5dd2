' Lets a user fill the item positions of one order, identified by its Vorgangsnummer, from an
' article search grid or from macro elements, and edits those positions in a second grid. The
' constructor reads the order's calculation type and the default dealer; the Load handler fills
' both grids and builds the search-field markers. Search text, context menus, drag and drop and
' double-clicks all record the chosen article in shared fields before calling a shared adding
' routine. That routine adds through Positionsdaten and reloads the positions grid. Edited
' position rows are written back to KleinteilElemente when the positions grid loses focus. Option
' Compare Text makes string comparisons here case-insensitive, so a calculation type of "l" also
' counts as "L".
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.RegieDaten
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public Class ElementDaten

#Region "Membervariablen"
    ''' <summary>
    ''' True tells the next article search to start over instead of continuing the previous result.
    ''' ArtikelGridSetzen clears it after a successful fill.
    ''' </summary>
    Private m_NeuerSuchVorgang As Boolean = True
    ''' <summary>
    ''' Bit sum of the enabled search fields, built in SuchFeldInit and passed to the article search
    ''' as SuchIndex.
    ''' </summary>
    Private m_Suchindex As Integer
    ''' <summary>
    ''' Per-field popup markers: "Auswahl" for an enabled search field, "" otherwise. Indices 0 to 7
    ''' are used by SuchFeldInit and the search-box menu.
    ''' </summary>
    Private m_SuchOptionen(12) As String
    ''' <summary>
    ''' Text handed to the Google, Amazon, Ebay and Wiki searches; set from the search box on
    ''' right-click or from a grid row's Kurztext.
    ''' </summary>
    Private m_InternetSuchBegriff As String
    Private ID_ArtikelDeepLink As Long
    ''' <summary>
    ''' Article chosen by the last click, drag or double-click; the adding routines read it.
    ''' </summary>
    Private m_ArtikelID As Long
    Private m_Menge As Double
    Private m_PositionsID As Long
    Private m_SuchBestellnummer As String
    ''' <summary>
    ''' Dealer code of the last clicked article row; the deep-link lookup uses it.
    ''' </summary>
    Private m_GridHKZ As String
    Private m_ArtikelVorgaben As New Quatero.Artikel.Artikel_GlobalVar
    Private m_RegieVorgaben As New ABA_GlobaleVariablen
    Private m_VorgangsNummer As String
    Private m_KalkulationsArt As String
    Private m_MonteurNummer As Long
    Private m_BearbeitungZulassen As Boolean
    ''' <summary>
    ''' True from the constructor until Load has filled the positions grid, so Leave events during
    ''' setup do not save.
    ''' </summary>
    Private m_BeimLaden As Boolean
    ''' <summary>
    ''' Dealer filter preset and toggled by the "nur Händler" menu item; empty means no default
    ''' dealer.
    ''' </summary>
    Private m_StandardHKZ As String = ""
    ''' <summary>
    ''' Marker for the "nur Händler" menu entry, kept in step with whether m_StandardHKZ is empty.
    ''' </summary>
    Private m_StandardHkzAusgewählt As String
#End Region
#Region "Grid Makro Element"
    ''' <summary>
    ''' Declared WithEvents so the CellDoubleClick handler below fires for the grid inside the macro
    ''' control.
    ''' </summary>
    Private WithEvents grdMakroElemente As Quatero.Controls.EvrovanDataGridView

    ''' <summary>
    ''' Points grdMakroElemente at the macro control's grid, which attaches the double-click
    ''' handler. It must run after InitializeComponent has created CtrlArtikelMakros1.
    ''' </summary>
    Private Sub grdMakroCtlSetzen()
        Dim MakroElement As New ControlsBesetzen

        Me.CtrlArtikelMakros1.DoppelteZeilenHöhe = VorgabenVerwalten.globalVorgaben.ABA_Tabellen_DoppelteHöhe
        grdMakroElemente = Me.CtrlArtikelMakros1.m_grdElemente

    End Sub



#End Region
#Region "aufbauen"
    ''' <summary>
    ''' Call order matters: the designer controls must exist before the macro grid and dealer
    ''' dropdown are set. m_BeimLaden is raised so the positions grid does not save before Load
    ''' finishes.
    ''' </summary>
    Public Sub New(ByVal VorgangsNummer As String, ByVal MonteurNummer As Long)

        Call InitializeComponent()
        Me.CtrlArtikelMakros1.MonteurNummer = MonteurNummer
        Call grdMakroCtlSetzen()
        m_StandardHKZ = UtilString.NZ(VorgabenVerwalten.globalVorgaben.ABA_Online_HKZ_Vorgabe)
        drpHKz.AlleHändler = False
        drpHKz.HKZ = m_StandardHKZ
        drpHKz.HändlerMarkieren()
        m_BeimLaden = True
        m_MonteurNummer = MonteurNummer
        m_VorgangsNummer = VorgangsNummer
        ' Single quotes in the order number are doubled so it fits inside the SQL literal. If the
        ' lookup yields nothing, UtilString.NZ falls back to "L", which sends saved prices to Vk1.
        m_KalkulationsArt = UtilString.NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("KalkulationsArt", "KleinteilKopf", ("Nummer='" + Replace(VorgangsNummer, "'", "''") + "'")), "L")

    End Sub

    ''' <summary>
    ''' Stores the flag that gates adding articles and the "Suchen" and "Übernehmen" menu items, and
    ''' enables or disables the form's controls to match.
    ''' </summary>
    Public Sub BearbeitungsStatusSetzen(ByVal BearbeitungZulassen As Boolean)

        m_BearbeitungZulassen = BearbeitungZulassen
        Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = BearbeitungZulassen

    End Sub

    ''' <summary>
    ''' Reloads the positions grid and its navigator for the current order. It is called after every
    ''' add or delete so the grid shows the database state.
    ''' </summary>
    Public Sub PositionenGridSetzen()

        Dim Position As New ControlsBesetzen

        Position.grdPositionenSetzen(m_VorgangsNummer, Me.grdPositionen, Me.bNavPositionen)

    End Sub

    ''' <summary>
    ''' Writes every position row back to KleinteilElemente, matched by order number and row ID.
    ''' </summary>
    Private Sub grdPositionen_Speichern()
        ' Fehlerroutine, weil Focus mit Tabulatortaste erst weitergeschaltet wird und erst dann Leav feuert

        Dim pey As DataGridViewRow

        Me.grdPositionen.Refresh()
        ' EndEdit commits a cell still in edit mode, so the value just typed is included in the
        ' update.
        Me.grdPositionen.EndEdit()
        For Each pey In Me.grdPositionen.Rows
            Try
                ' Rows without an ID are skipped, as is everything when no order number is set.
                If Not UtilInt.NumLeer(pey.Cells("ID").Value) Then
                    If Not UtilString.IsStringLeer(m_VorgangsNummer) Then
                        Dim upd As New SqlShortUpdate("KleinteilElemente", ("KopfNummer='" + Replace(m_VorgangsNummer, "'", "''") + "' AND ID=" & pey.Cells("ID").Value))
                        upd.AddFeldWithValue("Stueck", pey.Cells("Stueck").Value)
                        upd.AddFeldWithValue("BestellNummer", pey.Cells("BestellNummer").Value)
                        upd.AddFeldWithValue("Text1", pey.Cells("Text1").Value)
                        upd.AddFeldWithValue("Text2", pey.Cells("Text2").Value)
                        ' The grid has one Preis column; the order's calculation type picks the
                        ' target column. For example "L" (or "l") writes to Vk1, any other value
                        ' to Vk2.
                        If m_KalkulationsArt = "L" Then
                            upd.AddFeldWithValue("Vk1", pey.Cells("Preis").Value)
                        Else
                            upd.AddFeldWithValue("Vk2", pey.Cells("Preis").Value)
                        End If

                        upd.Execute()
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Fills the article grid without a search term, for the initial view. It caps the grid at 400
    ''' articles and shows all dealers when the dealer dropdown has no selection.
    ''' </summary>
    Public Sub ArtikelGridSetzenOhneSuche()

        Dim Artikel As New ControlsBesetzen
        Dim ArtikSuche As New Artikel.Artikel_GridsManagen

        With ArtikSuche
            .EkPreiseAnzeigen = False
            .HKZ = Me.drpHKz.SelectedValue
            .AlleHändler = UtilString.IsStringLeer(.HKZ)
            .AnzahlArtikelInGrid = 400
            Artikel.grdArtikelSucheSetzen(Me.grdArtikel, Me.bNavArtikel, ArtikSuche)
        End With

    End Sub

    ''' <summary>
    ''' Runs an article search with the current search text, search-field mask and dealer filter.
    ''' MakroNummer narrows it to one macro when given.
    ''' </summary>
    Public Sub ArtikelGridSetzen(Optional ByVal MakroNummer As String = "")
        Dim Artikel As New Artikel.Artikel_GridsManagen
        Dim Artikelliste As New ControlsBesetzen

        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor appear before the search blocks the UI thread.
        Application.DoEvents()
        With Artikel
            .SuchIndex = m_Suchindex
            .EkPreiseAnzeigen = False
            .NeuerSuchVorgang = m_NeuerSuchVorgang
            .SuchBegriff = Me.Suchbegriff.Text
            .HKZ = Me.drpHKz.SelectedValue
            .MakroNummer = MakroNummer
            .AlleHändler = UtilString.IsStringLeer(Me.drpHKz.SelectedValue)
            ' Only a fill that returns True ends the "new search" state. The next call then
            ' continues this search unless a caller sets m_NeuerSuchVorgang again.
            If Artikelliste.grdArtikelSucheSetzen(Me.grdArtikel, Me.bNavArtikel, Artikel) Then
                m_NeuerSuchVorgang = False
            End If
        End With
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds both the menu markers and the m_Suchindex bit mask from the current article search
    ''' settings. It is called again after every toggle.
    ''' </summary>
    Private Sub SuchFeldInit()
        Dim i As Integer

        ' Clears all 13 entries, so fields that are now disabled lose their marker.
        For i = 0 To 12
            m_SuchOptionen(i) = ""
        Next
        Dim ArtikelVR As New Quatero.Artikel.Artikel_GlobalVar
        Dim SucheArtikel As New ArtikelSuche

        If ArtikelVR.ArtikelSuchenMitBestellNr Then m_SuchOptionen(0) = "Auswahl"
        If ArtikelVR.ArtikelSuchenMitArtikelNr Then m_SuchOptionen(1) = "Auswahl"
        If ArtikelVR.ArtikelSuchenMitMatchcode Then m_SuchOptionen(2) = "Auswahl"
        If ArtikelVR.ArtikelSuchenMitKurz1 Then m_SuchOptionen(3) = "Auswahl"
        If ArtikelVR.ArtikelSuchenMitKurz2 Then m_SuchOptionen(4) = "Auswahl"
        If ArtikelVR.ArtikelSuchenMitKurz3 Then m_SuchOptionen(5) = "Auswahl"
        If ArtikelVR.ArtikelSuchenMitEuroNr Then m_SuchOptionen(6) = "Auswahl"
        If ArtikelVR.ArtikelSuchenMitAlternativNr Then m_SuchOptionen(7) = "Auswahl"

        ' Each enabled field adds its constant to the mask. With the values noted beside each
        ' line, order number plus matchcode gives 1 + 4 = 5.
        m_Suchindex = 0
        If ArtikelVR.ArtikelSuchenMitBestellNr Then m_Suchindex += SucheArtikel.SuchIndexe.cnstBestellNrSuche ' 1
        If ArtikelVR.ArtikelSuchenMitArtikelNr Then m_Suchindex += SucheArtikel.SuchIndexe.cnstArtikelNrSuche '64
        If ArtikelVR.ArtikelSuchenMitMatchcode Then m_Suchindex += SucheArtikel.SuchIndexe.cnstMatchcodeSuche ' 4
        If ArtikelVR.ArtikelSuchenMitKurz1 Then m_Suchindex += SucheArtikel.SuchIndexe.cnstText1Suche ' 8
        If ArtikelVR.ArtikelSuchenMitKurz2 Then m_Suchindex += SucheArtikel.SuchIndexe.cnstText2Suche '16
        If ArtikelVR.ArtikelSuchenMitKurz3 Then m_Suchindex += SucheArtikel.SuchIndexe.cnstText3Suche '32
        If ArtikelVR.ArtikelSuchenMitAlternativNr Then m_Suchindex += SucheArtikel.SuchIndexe.cnstArtikelNrSuche '64 
        If ArtikelVR.ArtikelSuchenMitEuroNr Then m_Suchindex += SucheArtikel.SuchIndexe.cnstAlternativeArtikelNr '128 
    End Sub

    ''' <summary>
    ''' Flips one article search setting by menu index and then rebuilds markers and mask.
    ''' SuchFeldInit reads the settings through its own new Artikel_GlobalVar, not through this
    ''' instance.
    ''' </summary>
    Private Sub SuchFeldSetzen(ByVal Feld As Integer)
        Dim ArtikelVR As New Quatero.Artikel.Artikel_GlobalVar
        Select Case Feld
            Case 0 : ArtikelVR.ArtikelSuchenMitBestellNr = Not ArtikelVR.ArtikelSuchenMitBestellNr
            Case 1 : ArtikelVR.ArtikelSuchenMitArtikelNr = Not ArtikelVR.ArtikelSuchenMitArtikelNr
            Case 2 : ArtikelVR.ArtikelSuchenMitMatchcode = Not ArtikelVR.ArtikelSuchenMitMatchcode
            Case 3 : ArtikelVR.ArtikelSuchenMitKurz1 = Not ArtikelVR.ArtikelSuchenMitKurz1
            Case 4 : ArtikelVR.ArtikelSuchenMitKurz2 = Not ArtikelVR.ArtikelSuchenMitKurz2
            Case 5 : ArtikelVR.ArtikelSuchenMitKurz3 = Not ArtikelVR.ArtikelSuchenMitKurz3
            Case 6 : ArtikelVR.ArtikelSuchenMitAlternativNr = Not ArtikelVR.ArtikelSuchenMitAlternativNr
            Case 7 : ArtikelVR.ArtikelSuchenMitEuroNr = Not ArtikelVR.ArtikelSuchenMitEuroNr
        End Select
        Call SuchFeldInit()
    End Sub

    ''' <summary>
    ''' Opens the dealer's online article link for m_SuchBestellnummer, using the dealer in
    ''' m_GridHKZ. When called from the search-box menu, the order number is the typed text but the
    ''' dealer is still that of the last clicked article row.
    ''' </summary>
    Protected Sub popUp_SuchenDeepLink_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim ArtDeepLinkDaten As New Artikel_WebService
        Dim ArtikelDeepLink As New Artikel_WebService.ArtikelDeepLink(ArtDeepLinkDaten)
        ArtDeepLinkDaten.HKZ = Me.m_GridHKZ
        ' Looks up a deep-link entry for the dealer whose user, password and customer number are
        ' all filled in; an empty result means no usable access data.
        ID_ArtikelDeepLink = ArtDeepLinkDaten.GetDeepLink_ID("Benutzer<>'' AND Passwort<>'' AND Kundennummer<>''", False)
        If UtilInt.NumLeer(Me.ID_ArtikelDeepLink) Then
            EvrovanMsgBox.Show("Funktion wird von diesem Händler nicht unterstützt, bzw. es wurden keine Zugangsdaten hinterlegt", EvrovanMsgBoxStyle.PictureInformation)
        Else
            ArtDeepLinkDaten.ZugangsDatenLesen(ID_ArtikelDeepLink, False)
            ArtikelDeepLink.BestellNummer = m_SuchBestellnummer
            ArtikelDeepLink.EvrovanService_ArtikelDeepLink()
        End If
    End Sub

    ''' <summary>
    ''' The eight handlers below toggle one search field each, by the index SuchFeldSetzen expects.
    ''' </summary>
    Protected Sub popUp_SuchFelderSetzen_Bestellnr_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(0)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Artikelnr_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(1)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Matchcode_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(2)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Text1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(3)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Text2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(4)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Text3_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(5)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_EuroArtikelNr_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(6)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_AlternativeArtikelNr_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call SuchFeldSetzen(7)
    End Sub
    ''' <summary>
    ''' Empty handler for the "Suchen in:" heading entry, which only labels the field list in the
    ''' popup.
    ''' </summary>
    Protected Sub popUp_Dummy_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    ''' <summary>
    ''' A setting of 0 loads the article grid at once without a search; otherwise it stays empty
    ''' until the user searches.
    ''' </summary>
    Private Sub ElementDaten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If m_RegieVorgaben.ABA_Artikel_Leer_Starten = 0 Then
            Call ArtikelGridSetzenOhneSuche()
        End If
        Call PositionenGridSetzen()
        ' Cleared only after the positions grid is filled, so from here on leaving the grid saves
        ' edits.
        m_BeimLaden = False
        Call SuchFeldInit()

        If UtilString.IsStringLeer(m_StandardHKZ) Then
            m_StandardHkzAusgewählt = ""
        Else
            m_StandardHkzAusgewählt = "Auswahl"
        End If
        ' An empty ContextMenu replaces the text box's standard menu, so a right-click shows only
        ' the custom popup built in Suchbegriff_MouseDown.
        Me.Suchbegriff.ContextMenu = New ContextMenu
    End Sub


    ''' <summary>
    ''' Forces a fresh search, then clears the flag so later calls continue that result.
    ''' </summary>
    Protected Sub popUp_SuchenStart_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_NeuerSuchVorgang = True
        Call ArtikelGridSetzen()
        m_NeuerSuchVorgang = False
    End Sub

    ''' <summary>
    ''' Toggles the default-dealer filter. When none is set, it takes the configured default and
    ''' applies it to the dropdown. When one is set, it clears it without changing the dropdown.
    ''' </summary>
    Protected Sub popUp_StandardHKZSuchen_Click(ByVal sender As Object, ByVal e As EventArgs)

        If UtilString.IsStringLeer(m_StandardHKZ) Then
            m_StandardHKZ = UtilString.NZ(Me.m_RegieVorgaben.ABA_Online_HKZ_Vorgabe)
            If UtilString.IsStringLeer(Me.m_StandardHKZ) Then
                ' Keeps offering to open the online-order settings while no default dealer exists.
                ' It stops when one has been saved or the user declines, and each round re-reads
                ' the global defaults.
                Do While EvrovanMsgBox.Show("Es wurde noch kein standard Händler festgelegt. Sie können diesen in den Programmeinstellungen - ABA Online festlegen.", EvrovanMsgBoxStyle.ButtonYesNo, "Einstellungen öffnen", "keine Einstellungen verändern", "Voragben bearbeiten") = EvrovanMsgBoxResult.EvrovanYes
                    Basis.Vorgaben.VorgabeApp.OpenVorgabewerte(Basis.Vorgaben.VorgabeParentNode.Onlineaufträge, "Einstellungen", True, Nothing, Basis.Vorgaben.VorgabeBaumConfigFile.VorgabeBaumConfigOnlineaufträge)
                    Call VorgabenVerwalten.globalVorgabenNachlesen()
                    m_StandardHKZ = UtilString.NZ(Me.m_RegieVorgaben.ABA_Online_HKZ_Vorgabe)
                    If UtilString.IsStringLeer(m_StandardHKZ) Then
                    Else
                        Exit Do
                    End If
                Loop
            End If
            Me.drpHKz.HKZ = m_StandardHKZ
            Me.drpHKz.HändlerMarkieren()
        Else
            m_StandardHKZ = ""
        End If

        ' Syncs the popup marker with the toggle result.
        If UtilString.IsStringLeer(m_StandardHKZ) Then
            m_StandardHkzAusgewählt = ""
        Else
            m_StandardHkzAusgewählt = "Auswahl"
        End If

    End Sub
#End Region
#Region "Drag and Drop"
    ''' <summary>
    ''' A right-click copies the search text into both the internet-search term and the deep-link
    ''' order number before building the menu. The "Suchen" entry is enabled only while editing is
    ''' allowed.
    ''' </summary>
    Private Sub Suchbegriff_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Suchbegriff.MouseDown
        Dim popup As PopUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            m_InternetSuchBegriff = UtilString.NZ(Me.Suchbegriff.Text)
            m_SuchBestellnummer = UtilString.NZ(Me.Suchbegriff.Text)

            popup = New PopUp(Me)
            popup.AddItem("Suchen", "suchen", AddressOf popUp_SuchenStart_Click, Me.m_BearbeitungZulassen)
            popup.AddItem("nur Händler: " + Quatero.Artikel.Artikel_GlobalVar.GetHändlerName(Me.m_RegieVorgaben.ABA_Online_HKZ_Vorgabe), UtilString.NZ(Me.m_StandardHkzAusgewählt, ""), AddressOf popUp_StandardHKZSuchen_Click)
            popup.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)
            popup.AddItemSeperator()
            popup.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
            popup.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
            popup.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
            popup.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
            popup.AddItemSeperator()
            popup.AddItem("Suchen in:", "", AddressOf popUp_Dummy_Click)
            popup.AddItem("Bestellnummer", UtilString.NZ(Me.m_SuchOptionen(0), ""), AddressOf popUp_SuchFelderSetzen_Bestellnr_Click)
            popup.AddItem("Artikelnummer", UtilString.NZ(Me.m_SuchOptionen(1), ""), AddressOf popUp_SuchFelderSetzen_Artikelnr_Click)
            popup.AddItem("Matchcode", UtilString.NZ(Me.m_SuchOptionen(2), ""), AddressOf popUp_SuchFelderSetzen_Matchcode_Click)
            popup.AddItem("Kurztext 1", UtilString.NZ(Me.m_SuchOptionen(3), ""), AddressOf popUp_SuchFelderSetzen_Text1_Click)
            popup.AddItem("Kurztext 2", UtilString.NZ(Me.m_SuchOptionen(4), ""), AddressOf popUp_SuchFelderSetzen_Text2_Click)
            popup.AddItem("Kurztext 3", UtilString.NZ(Me.m_SuchOptionen(5), ""), AddressOf popUp_SuchFelderSetzen_Text3_Click)
            popup.AddItem("Euro Artikelnummer", UtilString.NZ(Me.m_SuchOptionen(6), ""), AddressOf popUp_SuchFelderSetzen_EuroArtikelNr_Click)
            popup.AddItem("Alternative Artikelnummer", UtilString.NZ(Me.m_SuchOptionen(7), ""), AddressOf popUp_SuchFelderSetzen_AlternativeArtikelNr_Click)
            popup.AddItemSeperator()
            popup.Show()

        End If
    End Sub

    ''' <summary>
    ''' Removes single and double quotes from the stored term before starting the chosen web search;
    ''' the stored field stays stripped afterwards.
    ''' </summary>
    Private Sub InternetSucheAufbauen(ByVal SuchAnbieter As String)

        Dim Internet As New Internet

        Internet.SuchAnbieter = SuchAnbieter
        Me.m_InternetSuchBegriff = Me.m_InternetSuchBegriff.Replace("'", "")
        Me.m_InternetSuchBegriff = Me.m_InternetSuchBegriff.Replace("""", "")
        Internet.InternetSuchBegriff = Me.m_InternetSuchBegriff
        Internet.InternetSucheStart()

    End Sub

    Protected Sub popUp_SuchenGoogle_Click(ByVal sender As Object, ByVal e As EventArgs)

        Call InternetSucheAufbauen("Google")

    End Sub

    Protected Sub popUp_SuchenAmazon_Click(ByVal sender As Object, ByVal e As EventArgs)

        Call InternetSucheAufbauen("Amazon")

    End Sub

    Protected Sub popUp_SuchenEbay_Click(ByVal sender As Object, ByVal e As EventArgs)

        Call InternetSucheAufbauen("Ebay")

    End Sub

    Protected Sub popUp_SuchenWiki_Click(ByVal sender As Object, ByVal e As EventArgs)

        Call InternetSucheAufbauen("Wiki")

    End Sub

    ''' <summary>
    ''' Adds the article with the quantity taken from the macro row, then reloads the positions
    ''' grid. Without editing rights it only shows a hint.
    ''' </summary>
    Private Sub MakroArtikelInPositionenÜbernehmen()

        If m_BearbeitungZulassen Then
            Dim pos As New Positionsdaten(m_VorgangsNummer, m_KalkulationsArt)

            pos.AddArtikel(m_ArtikelID, m_Menge)
            Me.PositionenGridSetzen()

        Else
            EvrovanMsgBox.Show("Eine Artikelauswahl ist nur bei einem laufenden Auftrag möglich - Bitte Start drücken", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

    End Sub

    ''' <summary>
    ''' Same as the macro variant but passes -1 instead of a quantity. It serves double-click, drag
    ''' and drop and the "Übernehmen" menu item.
    ''' </summary>
    Private Sub ArtikelInPositionenÜbernehmen()

        If m_BearbeitungZulassen Then
            Dim pos As New Positionsdaten(m_VorgangsNummer, m_KalkulationsArt)

            pos.AddArtikel(m_ArtikelID, -1)
            Me.PositionenGridSetzen()

        Else
            EvrovanMsgBox.Show("Eine Artikelauswahl ist nur bei einem laufenden Auftrag möglich - Bitte Start drücken", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

    End Sub

    Protected Sub popUp_ArtikelÜbernehmen_Click(ByVal sender As Object, ByVal e As EventArgs)

        Call ArtikelInPositionenÜbernehmen()

    End Sub

    ''' <summary>
    ''' Every key first marks a new search. Enter or Tab searches and then continues that result.
    ''' Escape clears the text, and Down moves to the grid when it has rows. Other keys search as
    ''' you type when that option is on, and leave the next search marked as new.
    ''' </summary>
    Private Sub SuchBegriff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Suchbegriff.KeyDown

        m_NeuerSuchVorgang = True
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Call ArtikelGridSetzen()
            m_NeuerSuchVorgang = False
        Else
            If e.KeyCode = Keys.Escape Then
                Suchbegriff.Text = ""
            Else
                If e.KeyCode = Keys.Down Then
                    If UtilInt.NZ(Me.grdArtikel.Rows.Count, 0) > 0 Then
                        Me.grdArtikel.Focus()
                    End If
                Else
                    If m_ArtikelVorgaben.ArtikelSuchenBeiEingabe Then
                        Call ArtikelGridSetzen()
                        m_NeuerSuchVorgang = True
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A left press on a row starts a drag that carries the article number as text, which
    ''' grdPositionen accepts. The second press of a double-click returns early so CellDoubleClick
    ''' can add the article instead.
    ''' </summary>
    Private Sub grdArtikel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdArtikel.MouseDown
        Dim ht As DataGridView.HitTestInfo

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Clicks = 2 Then
                Exit Sub
            End If
            ht = Me.grdArtikel.HitTest(e.X, e.Y)
            If ht.RowIndex >= 0 AndAlso Me.grdArtikel.SelectedRows.Count > 0 Then
                Me.m_ArtikelID = UtilInt.NZ(Me.grdArtikel.SelectedRows.Item(0).Cells("Nummer").Value)
                Me.grdArtikel.DoDragDrop(m_ArtikelID.ToString, DragDropEffects.Copy)
            End If
        End If
    End Sub



    ''' <summary>
    ''' Selects the double-clicked row so the article number is read from it, then adds that
    ''' article.
    ''' </summary>
    Private Sub grdArtikel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdArtikel.CellDoubleClick

        Dim Indexrow As Integer

        Indexrow = e.RowIndex
        If Indexrow >= 0 Then
            Me.grdArtikel.Rows(Indexrow).Selected = True
            Me.m_ArtikelID = UtilInt.NZ(Me.grdArtikel.SelectedRows.Item(0).Cells("Nummer").Value)
            Call ArtikelInPositionenÜbernehmen()
        End If

    End Sub

    ''' <summary>
    ''' Any click on a row records its text, dealer, order number and article ID for the menu
    ''' actions. Only a right-click opens the menu.
    ''' </summary>
    Private Sub grdArtikel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdArtikel.MouseClick
        Dim ht As DataGridView.HitTestInfo
        Dim Indexrow As Integer
        Dim popup As PopUp

        ht = Me.grdArtikel.HitTest(e.X, e.Y)
        Indexrow = ht.RowIndex
        If Indexrow >= 0 Then
            Me.grdArtikel.Rows(Indexrow).Selected = True
            m_InternetSuchBegriff = CType(Me.grdArtikel.SelectedRows.Item(0).Cells("Kurztext").Value, String)
            m_GridHKZ = UtilString.NZ(Me.grdArtikel.SelectedRows.Item(0).Cells("HKZ").Value)
            m_SuchBestellnummer = UtilString.NZ(Me.grdArtikel.SelectedRows.Item(0).Cells("BestellNr").Value)
            Me.m_ArtikelID = UtilInt.NZ(Me.grdArtikel.SelectedRows.Item(0).Cells("Nummer").Value)
            If e.Button = Windows.Forms.MouseButtons.Right Then
                popup = New PopUp(Me)
                popup.AddItem("Übernehmen", "", AddressOf popUp_ArtikelÜbernehmen_Click, Me.m_BearbeitungZulassen)
                popup.AddItemSeperator()
                popup.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)

                popup.AddItemSeperator()
                popup.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
                popup.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
                popup.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
                popup.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
                popup.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Searches by the chosen start letter with the search mask forced to 1. The mask is not
    ''' restored afterwards, so later searches keep using 1 until SuchFeldInit runs again.
    ''' </summary>
    Private Sub lsbAnfangsBuchstabe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsbAnfangsBuchstabe.Click
        Dim spei As Integer

        spei = m_Suchindex
        m_Suchindex = 1
        Me.Suchbegriff.Text = Me.lsbAnfangsBuchstabe.Text
        Call ArtikelGridSetzen()
    End Sub
    ''' <summary>
    ''' Deletes the position remembered by the last right-click on the positions grid; an ID of 0
    ''' means nothing was picked.
    ''' </summary>
    Protected Sub popUp_PosLöschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim pos As Positionsdaten

        pos = New Positionsdaten(m_VorgangsNummer)
        If UtilInt.NZ(m_PositionsID, 0) <> 0 Then
            pos.DeletePosition(m_PositionsID)
            Me.PositionenGridSetzen()
        End If
    End Sub
    ''' <summary>
    ''' Removes every position of the current order and reloads the grid.
    ''' </summary>
    Protected Sub popUp_AllePosLöschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim pos As Positionsdaten

        pos = New Positionsdaten(m_VorgangsNummer)
        pos.DeleteAllePosition()
        Me.PositionenGridSetzen()
    End Sub
    ''' <summary>
    ''' A right-click on a row selects it and stores its ID for the delete actions before showing
    ''' the menu.
    ''' </summary>
    Private Sub grdPositionen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdPositionen.MouseDown
        Dim ht As DataGridView.HitTestInfo
        Dim Indexrow As Integer

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ht = Me.grdPositionen.HitTest(e.X, e.Y)
            Indexrow = ht.RowIndex
            If Indexrow >= 0 Then
                Me.grdPositionen.Rows(Indexrow).Selected = True
                Me.m_PositionsID = UtilInt.NZ(Me.grdPositionen.SelectedRows.Item(0).Cells("ID").Value)
                Dim popup As PopUp = New PopUp(Me)
                popup.AddItem("Löschen", "löschen", AddressOf popUp_PosLöschen_Click)
                popup.AddItem("Alle Löschen", "löschen", AddressOf popUp_AllePosLöschen_Click)
                popup.AddItemSeperator()
                popup.Show()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Accepts only text data, which matches what the article grid puts on the drag.
    ''' </summary>
    Private Sub grdPositionen_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdPositionen.DragOver

        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub grdPositionen_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdPositionen.DragDrop

        ' Text that cannot be read as a number becomes 0 through UtilInt.NZ before the article is
        ' added.
        m_ArtikelID = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)
        Me.ArtikelInPositionenÜbernehmen()

    End Sub

    ''' <summary>
    ''' Saves edits when focus leaves the grid, except while the form is still loading.
    ''' </summary>
    Private Sub grdPositionen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPositionen.Leave
        If Not m_BeimLaden Then
            Call grdPositionen_Speichern()
        End If
    End Sub

    ''' <summary>
    ''' This button and Button1 switch between the article search panel and the macro control,
    ''' showing exactly one of them.
    ''' </summary>
    Private Sub btnArtikelSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArtikelSuche.Click
        Me.CtrlArtikelMakros1.Visible = False
        Me.grpArtikel.Visible = True

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.CtrlArtikelMakros1.Visible = True
        Me.grpArtikel.Visible = False
    End Sub

    ''' <summary>
    ''' Reads quantity and article number from the macro grid's selected row, which the double-click
    ''' has already selected, and adds it with that quantity.
    ''' </summary>
    Private Sub grdMakroElemnte_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMakroElemente.CellDoubleClick

        m_Menge = CType(Me.grdMakroElemente.SelectedRows.Item(0).Cells("Menge").Value, Double)
        m_ArtikelID = CType(Me.grdMakroElemente.SelectedRows.Item(0).Cells("Nummer").Value, Long)
        Call MakroArtikelInPositionenÜbernehmen()

    End Sub

    ''' <summary>
    ''' Takes the dealer the user picked as the default filter, so the "nur Händler" toggle next
    ''' treats a default as set. The popup marker is not updated here.
    ''' </summary>
    Private Sub drpHKz_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpHKz.SelectionChangeCommitted
        m_StandardHKZ = UtilString.NZ(Me.drpHKz.HKZ)

    End Sub

#End Region

End Class
