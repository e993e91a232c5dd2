' Runs the article search form's search box and the searches started from it. SuchFeldInit turns
' the global defaults in VorgabenVerwalten.globalVorgaben into three things: the m_SuchOptionen
' marker array, the help text of the search box, and the bitmask m_Suchindex. The right-click menu
' on the search box reads that array. Each menu handler changes one global default and then calls
' SuchFeldInit again, so the array, the text and the mask stay in step. SucheStarten copies the
' form's state and filter fields into m_CurrentSuchErgebnisForm and starts the search there.
' Drag-and-drop handlers write dropped article IDs into the basket table or the note grid.
Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Utilities


Partial Public Class Artikel_Suchen
    Inherits EvrovanForm

#Region "Funktionen"
#Region "FigGlobalSetzen"

    ''' <summary>
    ''' Rebuilds all search-box state from the global defaults, and every settings handler below
    ''' calls it after changing a default. Slots 0 to 7 mark the searchable fields, 8 marks data
    ''' shown while typing, 9 to 12 mark the maximum hit count and 13 marks the extended text
    ''' search. A slot holds "Auswahl" when active and "" otherwise, and the slot is passed as the
    ''' second argument of the popup menu's AddItem.
    ''' </summary>
    Private Sub SuchFeldInit()
        Dim ii As Integer
        ' Clears all 15 slots first, so an option that was switched off since the last call loses
        ' its marker.
        For ii = 0 To 14
            m_SuchOptionen(ii) = ""
        Next ii
        Dim Suche As New ArtikelSuche

        ' Each enabled field appends its name plus a comma to this text, which later becomes the
        ' search box description.
        m_BeschreibungSuchFeld = "Bitte geben Sie hier Ihre Suchbegriffe ein. Gesucht wird in: "

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr Then
            m_SuchOptionen(0) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Bestellnummer,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr Then
            m_SuchOptionen(1) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Artikelnummer,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode Then
            m_SuchOptionen(2) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Matchcode,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 Then
            m_SuchOptionen(3) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Kurztext 1,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 Then
            m_SuchOptionen(4) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Kurztext 2,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 Then
            m_SuchOptionen(5) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Kurztext 3,"
        End If

        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr Then
            m_SuchOptionen(6) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Euronummer,"
        End If
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr Then
            m_SuchOptionen(7) = "Auswahl"
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & "Alternativenummer,"
        End If
        ' The text search gets a marker only; it adds nothing to the description and nothing to
        ' m_Suchindex.
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenTextSuche Then
            m_SuchOptionen(13) = "Auswahl"
        End If

        btnSucheStoppen.Visible = False
        ' This field is read from Suche_DatenAufEinmalBereitstellen, and m_SuchenBeiEnter returns
        ' its negation to the result form. The stop button is shown only when the option is off.
        m_DatenBeiEingabeAnzeigen = VorgabenVerwalten.globalVorgaben.Suche_DatenAufEinmalBereitstellen
        If m_DatenBeiEingabeAnzeigen Then
            m_SuchOptionen(8) = "Auswahl"
            btnSucheStoppen.Visible = False
        Else
            btnSucheStoppen.Visible = True
        End If

        ' Drops the last character, which is the trailing comma of the last field name. If no
        ' field is enabled, the removed character is the space after "Gesucht wird in:".
        m_BeschreibungSuchFeld = UtilString.Left(m_BeschreibungSuchFeld, Len(m_BeschreibungSuchFeld) - 1)

        MaxArtikelInGrid = VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel

        ' Only the four values 100, 3000, 5000 and 10000 get a marker in slots 9 to 12. Any other
        ' configured count leaves all four unmarked.
        If MaxArtikelInGrid = 100 Then _
            m_SuchOptionen(9) = "Auswahl"

        If MaxArtikelInGrid = 3000 Then _
            m_SuchOptionen(10) = "Auswahl"

        If MaxArtikelInGrid = 5000 Then _
            m_SuchOptionen(11) = "Auswahl"

        If MaxArtikelInGrid = 10000 Then _
            m_SuchOptionen(12) = "Auswahl"

        ' The suffix follows the same four values. For example, with fields BestellNr and
        ' Matchcode and a count of 3000, the text ends in "Bestellnummer,Matchcode. Es werden
        ' maximal 3000 Artikel angezeigt".
        If MaxArtikelInGrid = 100 Then _
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & ". Es werden maximal 100 Artikel angezeigt"

        If MaxArtikelInGrid = 3000 Then _
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & ". Es werden maximal 3000 Artikel angezeigt"

        If MaxArtikelInGrid = 5000 Then _
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & ". Es werden maximal 5000 Artikel angezeigt"

        If MaxArtikelInGrid = 10000 Then _
            m_BeschreibungSuchFeld = m_BeschreibungSuchFeld & ". Es werden maximal 10000 Artikel angezeigt"


        ' A caller may preset m_Suchindex before start. That value survives only this first call,
        ' because clearing the flag makes every later call recompute the mask from the defaults.
        If SuchIndexWurdeBeimStartÜbergeben AndAlso m_Suchindex <> 0 Then
            'Suchindex soll durch aufrufende Funktion gesetzt werden und nicht durch Initialisierung
            SuchIndexWurdeBeimStartÜbergeben = False
        Else
            ' Builds a bitmask of the enabled fields: BestellNr 1, ArtikelNr 2, Matchcode 4, Kurz1
            ' 8, Kurz2 16, Kurz3 32, AlternativNr 64, EuroNr 128. For example, BestellNr,
            ' Matchcode and Kurz1 give 1+4+8=13. The bit order differs from the slot order used
            ' above for EuroNr and AlternativNr.
            m_Suchindex = 0
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr Then _
                m_Suchindex = m_Suchindex + 1

            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr Then _
                m_Suchindex = m_Suchindex + 2

            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode Then _
                m_Suchindex = m_Suchindex + 4

            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 Then _
                m_Suchindex = m_Suchindex + 8

            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 Then _
                m_Suchindex = m_Suchindex + 16

            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 Then _
                m_Suchindex = m_Suchindex + 32

            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr Then _
                m_Suchindex = m_Suchindex + 64

            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr Then _
                m_Suchindex = m_Suchindex + 128
        End If
        ' Pushes the finished description to the search box control only after every suffix has
        ' been appended.
        Suchbegriff.EvrovanBeschreibung = m_BeschreibungSuchFeld
    End Sub

#End Region
    ''' <summary>
    ''' Flips one global boolean default, chosen by slot number, and then rebuilds the derived
    ''' state. The hit-count slots 9 to 12 are not handled here; the popUp_max handlers set the
    ''' count directly. An unknown slot number toggles nothing but still triggers the rebuild.
    ''' </summary>
    Private Sub SuchFeldSetzen(ByVal Feld As Integer)
        Select Case Feld
            Case 0
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitBestellNr)
            Case 1
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitArtikelNr)
            Case 2
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitMatchcode)
            Case 3
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1 = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz1)
            Case 4
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2 = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz2)
            Case 5
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3 = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitKurz3)
            Case 6
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitAlternativNr)
            Case 7
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenMitEuroNr)
            Case 8
                VorgabenVerwalten.globalVorgaben.Suche_DatenAufEinmalBereitstellen = Not (VorgabenVerwalten.globalVorgaben.Suche_DatenAufEinmalBereitstellen)
            Case 13
                VorgabenVerwalten.globalVorgaben.ArtikelSuchenTextSuche = Not (VorgabenVerwalten.globalVorgaben.ArtikelSuchenTextSuche)
        End Select
        ' Without this call the menu markers, the description and m_Suchindex would keep the state
        ' from before the toggle.
        SuchFeldInit()
    End Sub

    Protected Sub popUp_TextSuche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(13)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Bestellnr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(0)

    End Sub
    Protected Sub popUp_SuchFelderSetzen_Artikelnr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(1)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Matchcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(2)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Text1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(3)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Text2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(4)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_Text3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(5)
    End Sub
    ''' <summary>
    ''' The EuroArtikelNr entry sends 7 and the AlternativeArtikelNr entry sends 6, which matches
    ''' the Select Case in SuchFeldSetzen, where 6 toggles AlternativNr and 7 toggles EuroNr.
    ''' </summary>
    Protected Sub popUp_SuchFelderSetzen_EuroArtikelNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(7)
    End Sub
    Protected Sub popUp_SuchFelderSetzen_AlternativeArtikelNr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(6)
    End Sub

    Protected Sub popUp_DatenAufEinmalBereitstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SuchFeldSetzen(8)
    End Sub

    Protected Sub popUp_max100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Writes the count into the global default instead of into MaxArtikelInGrid. SuchFeldInit
        ' then reads it back, so the marker and the description follow.
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 100
        SuchFeldInit()
    End Sub
    Protected Sub popUp_max3000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 3000
        SuchFeldInit()
    End Sub
    Protected Sub popUp_max5000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 5000
        SuchFeldInit()
    End Sub
    Protected Sub popUp_max10000_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel = 10000
        SuchFeldInit()
    End Sub

    Protected Sub popUp_Notizzettel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Passes the negation of the collapsed state of Panel1 to NotizzettelAnzeigen.
        NotizzettelAnzeigen(Not (ContainerVertikal.Panel1Collapsed))
    End Sub

    ''' <summary>
    ''' Only a right click acts. The menu is built from scratch each time, so its markers show
    ''' m_SuchOptionen as it was after the last SuchFeldInit.
    ''' </summary>
    Private Sub Suchbegriff_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Suchbegriff.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Copies the current search text into both fields before the menu is shown.
            m_InternetSuchBegriff = UtilString.NZ(Suchbegriff.textInhalt)
            m_SuchBestellnummer = UtilString.NZ(Suchbegriff.textInhalt)
            Dim pu As New PopUp(Me)

            '----  Suchfunktionen
            pu.AddItem("Suchen", "suchen", AddressOf popUp_SuchenStart_Click)
            pu.AddItem("Online (Artikel Deeplink)", "suchen", AddressOf popUp_SuchenDeepLink_Click)
            ' The text search entry uses slot 13, which is out of order in the array because it
            ' was added after the count slots 9 to 12.
            pu.AddItem("Erweiterte Suche aktivieren", UtilString.NZ(m_SuchOptionen(13), ""), AddressOf popUp_TextSuche_Click)
            pu.AddItemSeperator()
            pu.AddItem("Google", "", AddressOf popUp_SuchenGoogle_Click)
            pu.AddItem("Amazon", "", AddressOf popUp_SuchenAmazon_Click)
            pu.AddItem("Ebay", "", AddressOf popUp_SuchenEbay_Click)
            pu.AddItem("Wiki", "", AddressOf popUp_SuchenWiki_Click)
            pu.AddItemSeperator()

            '----  Einstellungen der Suchfelder
            pu.AddItem("Suchen in:", "", AddressOf Einstellungen_Click)
            pu.AddItem("Bestellnummer", UtilString.NZ(m_SuchOptionen(0), ""), AddressOf popUp_SuchFelderSetzen_Bestellnr_Click)
            pu.AddItem("Artikelnummer", UtilString.NZ(m_SuchOptionen(1), ""), AddressOf popUp_SuchFelderSetzen_Artikelnr_Click)
            pu.AddItem("Matchcode", UtilString.NZ(m_SuchOptionen(2), ""), AddressOf popUp_SuchFelderSetzen_Matchcode_Click)
            pu.AddItem("Kurztext 1", UtilString.NZ(m_SuchOptionen(3), ""), AddressOf popUp_SuchFelderSetzen_Text1_Click)
            pu.AddItem("Kurztext 2", UtilString.NZ(m_SuchOptionen(4), ""), AddressOf popUp_SuchFelderSetzen_Text2_Click)
            pu.AddItem("Kurztext 3", UtilString.NZ(m_SuchOptionen(5), ""), AddressOf popUp_SuchFelderSetzen_Text3_Click)
            pu.AddItem("Euro Artikelnummer", UtilString.NZ(m_SuchOptionen(6), ""), AddressOf popUp_SuchFelderSetzen_EuroArtikelNr_Click)
            pu.AddItem("Alternative Artikelnummer", UtilString.NZ(m_SuchOptionen(7), ""), AddressOf popUp_SuchFelderSetzen_AlternativeArtikelNr_Click)


            pu.AddItemSeperator()
            '----  Daten bei Eingabe auffrischen
            pu.AddItem("Suchfenster während Eingabe aktualisieren", UtilString.NZ(m_SuchOptionen(8), ""), AddressOf popUp_DatenAufEinmalBereitstellen_Click)

            '----  Einstellungen Anzahl zu findender Artikel
            pu.AddItem("maximal   100 Artikel finden", UtilString.NZ(m_SuchOptionen(9), ""), AddressOf popUp_max100_Click)
            pu.AddItem("maximal  3000 Artikel finden", UtilString.NZ(m_SuchOptionen(10), ""), AddressOf popUp_max3000_Click)
            pu.AddItem("maximal  5000 Artikel finden", UtilString.NZ(m_SuchOptionen(11), ""), AddressOf popUp_max5000_Click)
            pu.AddItem("maximal 10000 Artikel finden", UtilString.NZ(m_SuchOptionen(12), ""), AddressOf popUp_max10000_Click)

            '----  Notizzettel Zeigen
            pu.AddItem("Notizzettel", "", AddressOf popUp_Notizzettel_Click)
            pu.Show()
        End If
    End Sub

#Region "Filter Weiterfilter"
    Private Sub btnFilter_Aus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter_Aus.Click
        'grpWeiterfilter Ausblenden
        grpWeiterFilter.Visible = False
        btnFilterEin.Visible = True
        ' Hiding the filter group lets the container stretch to 30 pixels short of the right edge
        ' of grpAnsicht. btnFilterEin_Click restores the narrower width.
        ContainerHorizontal.Width = grpAnsicht.Right - 30
    End Sub

    Private Sub btnFilterEin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterEin.Click
        grpWeiterFilter.Visible = True
        btnFilterEin.Visible = False
        ContainerHorizontal.Width = grpSuchen.Width
    End Sub
#End Region

#Region "Artikel Üben"

    ''' <summary>
    ''' Marks the ArtikelUGS row with the given ID as taken over and gives it the next basket sort
    ''' position. In the small search (m_NurEinArtikelWählbar), a second article is refused once the
    ''' basket grid has any row.
    ''' </summary>
    Private Sub ArtikelÜbernahme(ByVal UGSID As Integer)

        If m_NurEinArtikelWählbar _
        AndAlso grdArtikelÜbernehmen.RowCount > 0 Then
            EvrovanMsgBox.Show("Bei der kleinen Suche können Sie nur einen Artikel Übernehmen")
            Exit Sub
        End If
        '---- Lfdnr Arrangieren
        IncSortWarenkorb()

        '---- Schreiben      
        Dim sqlC As SqlCommand = SqlConnect.CreateSqlCommand
        sqlC.CommandType = CommandType.Text
        ' Allows the UPDATE up to 7200 seconds before the command times out.
        sqlC.CommandTimeout = 7200
        sqlC.CommandText = "UPDATE ArtikelUGS SET Uebernehmen=1, Sortierung=@Sortierung WHERE ID=@ID"
        sqlC.Parameters.AddWithValue("@Sortierung", SortWarenkorb)
        sqlC.Parameters.AddWithValue("@ID", UGSID)
        sqlC.ExecuteNonQuery()

        ' Reloads the basket grid from the database, then tells the result form to refresh its
        ' Artikel grid.
        grdArtikelWarenkorbSetzen()
        m_CurrentSuchErgebnisForm.GridsInSuchfensterAktualisieren = ArtikelSuchFenster_Evrovan.GridsInSuchFenster.Artikel

    End Sub

    ''' <summary>
    ''' Adds a dropped article to the currently selected note. It needs both a note header
    ''' (m_NotizKopfId) and a non-empty UGSID, and it shows a message for 10000 and returns when
    ''' either is missing.
    ''' </summary>
    Private Sub NotizZettelÜbernahme(ByVal UGSID As Integer)
        If UtilInt.NumLeer(m_NotizKopfId) Then
            EvrovanMsgBox.Show("Bitte wähen Sie einen bestehenden Notizzettel oder legen mit dem + eine neue Notiz an", 10000)
            Exit Sub
        End If


        If UtilInt.NumLeer(UGSID) Then
            EvrovanMsgBox.Show("Es wurde kein gültiger Artikel in den Notizzettel gezogen, bitte versuchen Sie es erneut", 10000)
            Exit Sub
        End If


        Dim Suche As New ArtikelSuche
        ' The note object is created around a new ArtikelSuche, gets the article and header IDs,
        ' and fills the note itself. The grid is reloaded afterwards so the new entry appears.
        Dim nz As New ArtikelSuchFenster_Evrovan.NotizZettel(Suche)
        Dim FControls As New Artikel_FormularControls
        nz.UGSID = UtilInt.NZ(UGSID)
        nz.KopfID = m_NotizKopfId
        nz.NotizZettelFuellen()
        grdNotizZettelSetzen()

    End Sub

#End Region

    Private Sub grdNotizZettel_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdNotizZettel.DragDrop
        '----  Artikel in Notizzettelgrid ziehen
        Dim UGSID As Integer = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)

        If UtilInt.NumLeer(UGSID) Then Exit Sub

        NotizZettelÜbernahme(UGSID)

    End Sub

    ''' <summary>
    ''' Accepts only text payloads, as a copy. Anything else shows the no-drop cursor and never
    ''' reaches DragDrop.
    ''' </summary>
    Private Sub grdNotizZettel_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdNotizZettel.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If


    End Sub


#End Region

#Region "Warenkorb"

    Private Sub grdArtikelÜbernehmen_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdArtikelÜbernehmen.DragDrop
        '----  Artikel in Warenkorb ziehen
        Dim Zeilennummer As String = UtilString.NZ(e.Data.GetData(DataFormats.Text), 0)

        ' The text "NOTIZ" is a sentinel for a drag that started in the note block. That path
        ' transfers one note article instead of reading an ID.
        If Zeilennummer = "NOTIZ" Then
            EinenArtikelAusNotizBlockÜbertragen()
            Exit Sub
        End If

        ' Reads the same payload a second time, now as an integer ID, with 0 as the NZ fallback.
        Dim UGSID As Integer = UtilInt.NZ(e.Data.GetData(DataFormats.Text), 0)

        ArtikelÜbernahme(UGSID)

    End Sub

    Private Sub grdArtikelÜbernehmen_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles grdArtikelÜbernehmen.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

#End Region


    ''' <summary>
    ''' True only when the macro checkbox is ticked and m_MakroNummer is not empty.
    ''' </summary>
    Public Function ArtikelGleichInWKEnabled() As Boolean
        Return UtilBool.NZ(chkMakroSofortInWK.Checked) _
        AndAlso Not UtilString.IsStringLeer(m_MakroNummer)
    End Function

    ''' <summary>
    ''' Inverse of m_DatenBeiEingabeAnzeigen: the search waits for Enter exactly when results are
    ''' not shown while typing.
    ''' </summary>
    Private ReadOnly Property m_SuchenBeiEnter() As Boolean 'Direkt nach Suchen starten
        Get
            Return Not m_DatenBeiEingabeAnzeigen
        End Get
    End Property
    ''' <summary>
    ''' Copies the form's settings and filter fields into m_CurrentSuchErgebnisForm and calls
    ''' StartSuche. For a synchronous search it then resets the per-search flags and reports the
    ''' elapsed time. When AsyncSuche is set, the form is disabled and the cleanup block is skipped.
    ''' If no result form exists, no search runs, but the synchronous cleanup still happens.
    ''' </summary>
    Private Sub SucheStarten(Optional ByVal FreierSqlCode As String = "", _
                             Optional ByVal ArtikelGridRefreshOhneSuche As Boolean = False, _
                             Optional ByVal WeiterSuchenGeklickt As Boolean = False)
        Me.Cursor = Cursors.WaitCursor
        Startzeit = Now
        InfoLeisteSetzen("Suche läuft ... ", False)
        ' Lets the wait cursor and the "Suche läuft" text paint before the search blocks the UI
        ' thread.
        Application.DoEvents()
        ' Saves the current limit so the synchronous path can restore it after a macro search has
        ' raised it.
        MerkeAnzahlInGrid = MaxArtikelInGrid
        If VorgabenVerwalten.globalVorgaben.ArtikelSuchenTextSuche OrElse WeiterSuchenGeklickt Then
            MaxArtikelInGrid = VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel
        Else
            MaxArtikelInGrid = VorgabenVerwalten.globalVorgaben.Artikel_SuchForm_AnzahlArtikel
        End If

        ' A macro search always uses 10000 rows, whatever the configured count.
        If Not UtilString.IsStringLeer(m_MakroNummer) Then MaxArtikelInGrid = 10000

        If m_CurrentSuchErgebnisForm IsNot Nothing Then
            '---- Parameter aus Oberfläche lesen
            m_CurrentSuchErgebnisForm.SuchIndex = m_Suchindex
            ' Receives the negation of m_DatenBeiEingabeAnzeigen. The text search branch below
            ' overrides it to True.
            m_CurrentSuchErgebnisForm.DatenAufEinmalBereitstellen = m_SuchenBeiEnter
            m_CurrentSuchErgebnisForm.EkPreiseAnzeigen = EkPreiseAnzeigen
            m_CurrentSuchErgebnisForm.Lager = UtilInt.NZ(Lager.SelectedValue, 0)
            m_CurrentSuchErgebnisForm.HKZ = UtilString.NZ(HKZ)
            m_CurrentSuchErgebnisForm.NeuerSuchvorgang = m_NeuerSuchVorgang
            m_CurrentSuchErgebnisForm.SucheZurück = m_ArtikelZurück
            ' An empty HKZ means all dealers are searched.
            m_CurrentSuchErgebnisForm.AlleHändler = UtilString.IsStringLeer(HKZ)

            ' Exactly one of the two search terms is filled: the full-text term in text search
            ' mode, the plain term otherwise.
            If VorgabenVerwalten.globalVorgaben.ArtikelSuchenTextSuche Then
                m_CurrentSuchErgebnisForm.Suchbegriff = ""
                m_CurrentSuchErgebnisForm.VollTextSuchbegriff = Suchbegriff.textInhalt
                m_CurrentSuchErgebnisForm.DatenAufEinmalBereitstellen = True
            Else
                m_CurrentSuchErgebnisForm.VollTextSuchbegriff = ""
                m_CurrentSuchErgebnisForm.Suchbegriff = Suchbegriff.textInhalt
            End If

            m_CurrentSuchErgebnisForm.MakroNummer = m_MakroNummer
            m_CurrentSuchErgebnisForm.MaxAnzahlArtikel = MaxArtikelInGrid
            m_CurrentSuchErgebnisForm.ErgebnisFiltern = m_ErgebnisFiltern
            m_CurrentSuchErgebnisForm.MakroMengenMulti = m_MakroMengenMulti

            m_CurrentSuchErgebnisForm.FreierSqlCode = FreierSqlCode

            '---- Parameter aus Filterfelder lesen

            m_CurrentSuchErgebnisForm.HKZ_Filter = UtilString.NZ(HKZ_Filter.Text)
            m_CurrentSuchErgebnisForm.ArtikelNummer_Filter = UtilString.NZ(ArtikelNummer_Filter.Text)
            m_CurrentSuchErgebnisForm.BestellNummer_Filter = UtilString.NZ(Bestellnummer_Filter.Text)
            m_CurrentSuchErgebnisForm.PreisBis_Filter = UtilDouble.NZ(PreisBis_Filter.Text)
            m_CurrentSuchErgebnisForm.Kurztext_Filter = UtilString.NZ(Kurztext_Filter.Text)
            m_CurrentSuchErgebnisForm.Matchcode_Filter = UtilString.NZ(Matchcode_Filter.Text)
            m_CurrentSuchErgebnisForm.RabattGr_Filter = UtilString.NZ(RabattGr_Filter.Text)

            m_CurrentSuchErgebnisForm.PreisVon_Filter = UtilDouble.NZ(PreisVon_Filter.Text)
            m_CurrentSuchErgebnisForm.WarenGruppe_Filter = UtilString.NZ(WarenGruppe_Filter.Text)
            m_CurrentSuchErgebnisForm.ArtikelGridRefreshOhneSuche = ArtikelGridRefreshOhneSuche
            m_CurrentSuchErgebnisForm.Verkauft_Filter = UtilBool.NZ(chkNurVerkaufte.Checked)
            m_CurrentSuchErgebnisForm.Bestand_Filter = UtilBool.NZ(chkNurBestand.Checked)
            m_CurrentSuchErgebnisForm.EkVon_Filter = UtilDouble.NZ(EKVon_Filter.Text)
            m_CurrentSuchErgebnisForm.EKBis_Filter = UtilDouble.NZ(EkBis_Filter.Text)
            m_CurrentSuchErgebnisForm.WhereBedingung = UtilString.NZ(m_WhereBedingung)
            m_CurrentSuchErgebnisForm.VkZahlenAnzeigen = UtilBool.NZ(chkMitVkZahlen.Checked)
            m_CurrentSuchErgebnisForm.VonVkDatum = UtilDate.NZ(Zeitraum.GetEingrenzung.Von)
            m_CurrentSuchErgebnisForm.BisVkDatum = UtilDate.NZ(Zeitraum.GetEingrenzung.Bis)
            m_CurrentSuchErgebnisForm.AsyncSuche = AsyncSuche
            ' In async mode the whole form is disabled before StartSuche.
            If AsyncSuche Then Enabled = False
            '---- Starten
            m_CurrentSuchErgebnisForm.StartSuche()
        End If

        If Not AsyncSuche Then

            ' Resets the one-shot flags so the next search starts without the filter, macro and
            ' back-navigation state of this one.
            m_ErgebnisFiltern = False
            m_MakroSucheAktiv = False

            Me.Cursor = Cursors.Default
            m_ArtikelZurück = False
            MaxArtikelInGrid = MerkeAnzahlInGrid

            ' "0" is used when no result form exists or when it reports level "0"; in that case
            ' the info bar shows only the duration.
            Dim Ebene As String = "0"
            If m_CurrentSuchErgebnisForm IsNot Nothing Then
                Ebene = m_CurrentSuchErgebnisForm.SuchEbeneAusGridlesen
            End If
            If Not Ebene = "0" Then

                ' DateDiff counts whole seconds between Startzeit and now. For example, a start at
                ' 10:00:05 and an end at 10:00:17 show 12, followed by "Suche in Ebene n von 5".
                InfoLeisteSetzen("Suche beendet in " _
                           & CStr(DateDiff(DateInterval.Second, Startzeit, Now)) & " Sekunden." _
                           & "Suche in Ebene " _
                           & m_CurrentSuchErgebnisForm.SuchEbeneAusGridlesen _
                           & " von 5", False)
            Else

                InfoLeisteSetzen("Suche beendet in " _
                           & CStr(DateDiff(DateInterval.Second, Startzeit, Now)) & " Sekunden.", False)

            End If
            ' Shows a hint that points the user to the arrow button beside the search field.
            EvrovanMsgBox.Show("Sollte Ihr gesuchter Artikel nicht angezeigt worden sein, klicken Sie bitte einfach rechts neben dem Suchfeld auf den Schalter mit dem Pfeil nach unten", 200, _
                            "Heinweis zur Suche", "", "Artikel_Suchen", "SuchenHinweis")
            m_NeuerSuchVorgang = False
            ' Both the new-search flag and the macro number are cleared only on the synchronous
            ' path.
            MakroNummerLeermachen()
        End If
    End Sub


End Class
