' Gives the article filter form's input controls their interactive behaviour. A shared Enter/Leave
' pair paints the focused control in a configured focus colour and turns it white again when focus
' leaves. The EAN and ISBN boxes strip hyphens on each key release and colour themselves by length
' and by objEAN's verdict. Pasting a recognised code with Ctrl+V starts an article search through
' the main form straight away. A group of KeyDown handlers all forward to
' checkAktiveDatabasesForRegister with False.
Partial Public Class Artikel_Filter
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Runs when any listed filter control is entered. The colour comes from an ARGB integer in the
    ''' general settings, so that one setting controls the focus colour of every control wired here.
    ''' </summary>
    Private Sub ColorIt(ByVal sender As Object, ByVal e As System.EventArgs) Handles Autor_Filter.Enter, Sortierung_Filter.Enter, AlterBis_Filter.Enter, AlterVon_Filter.Enter, JahrBis_Filter.Enter, JahrVon_Filter.Enter, Warengruppe_Filter.Enter, Sachgruppe_Filter.Enter, EAN_Filter.Enter, ISBN_Filter.Enter, Sprache_Filter.Enter, Titel_Filter.Enter, Schlagwort_Filter.Enter, Reihe_Filter.Enter, Stichwort_Filter.Enter, Verlag_Filter.Enter, PreisBis_Filter.Enter, PreisVon_Filter.Enter, Untertitel_Filter.Enter, Reihenkzl_Filter.Enter, KoeNr_Filter.Enter, KNVNr_Filter.Enter, WarengruppeBis.Enter, WarengruppeVon.Enter, Meldeschluessel_Filter.Enter, AllgemeineSuche_Filter.Enter, StichwortPhonetisch.Enter, AutorPhonetisch_Filter.Enter, Autorteile_Filter.Enter, Titelart_Filter.Enter, Titelkategorisierung_Filter_text.Enter, Band_Filter.Enter, Einband_Filter.Enter, MassstabVon_Filter.Enter, Sprachschluessel_Filter.Enter, Laenderkennschluessel_Filter.Enter, DDCSachgruppe_Filter.Enter, Erscheinungsjahr_Filter.Enter, Teilschlagwort_Filter.Enter, Schlagwortkette_Filter.Enter, BSBestellNr_Filter.Enter, Auslieferung_Filter.Enter, Zugangsdatum_Bis_Filter.Enter, MassstabBis_Filter.Enter, Erscheinungsjahr_bis_Filter.Enter, Erscheinungsjahr_von_Filter.Enter, Zugangsdatum_von_Filter.Enter, Aenderungsdatum_von_Filter.Enter, Aenderungsdatum_bis_Filter.Enter, SearchIndex_Filter.Enter, Kondition_Filter.Enter, Brand_Filter.Enter, City_Filter.Enter, Composer_Filter.Enter, Conductor_Filter.Enter, Hersteller_Filter.Enter, MusicLabel_Filter.Enter, AudienceRating_Filter.Enter, Director_Filter.Enter, Artist_Filter.Enter, Volltext_filter.Enter, FilmFormat_Filter.Enter, Medium_BookLooker_Filter.Enter, Schulbuchnummer_Filter.Enter, Sprache_Filter_KNV.Enter, Sprache_Filter_Bratavan.Enter, Sprache_Filter_ZVAB.Enter, Sprache_Filter_VLB.Enter, cmb_KOE_Warengruppenindex.Enter, cmb_KOE_Warengruppe.Enter, Titelkategorisierung_Filter.Enter, Warengruppenindex_Filter.Enter, UmbreitNr_Filter.Enter, cmb_UmbreitEinschraenkung.Enter, Sprache_Filter_Umbreit.Enter, ArtikelNr_Filter.Enter, Besonderheiten_Filter.Enter, KundenNr_Filter.Enter, Kundengruppe_Filter.Enter
        Try
            ' If reading the setting or the cast fails, the exception is swallowed and the control
            ' keeps its current colour, so entering a field never raises an error.
            CType(sender, Control).BackColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_FilterFocus)
        Catch ex As Exception ' In Versionsabstimmungsphasen kann es evtl. sein, dass die Settings nicht existieren

        End Try
    End Sub

    ''' <summary>
    ''' Counterpart to ColorIt for the Leave event. The colour is a fixed white, not the control's
    ''' earlier colour, so an orange or yellow marking set on ISBN_Filter or EAN_Filter by the KeyUp
    ''' check is also replaced once the user moves on.
    ''' </summary>
    Private Sub Meldeschluessel_Filter_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Autor_Filter.Leave, Sortierung_Filter.Leave, AlterBis_Filter.Leave, AlterVon_Filter.Leave, JahrBis_Filter.Leave, JahrVon_Filter.Leave, Warengruppe_Filter.Leave, Sachgruppe_Filter.Leave, EAN_Filter.Leave, ISBN_Filter.Leave, Sprache_Filter.Leave, Titel_Filter.Leave, Schlagwort_Filter.Leave, Reihe_Filter.Leave, Stichwort_Filter.Leave, Verlag_Filter.Leave, PreisBis_Filter.Leave, PreisVon_Filter.Leave, Untertitel_Filter.Leave, Reihenkzl_Filter.Leave, KoeNr_Filter.Leave, KNVNr_Filter.Leave, WarengruppeBis.Leave, WarengruppeVon.Leave, Meldeschluessel_Filter.Leave, AllgemeineSuche_Filter.Leave, StichwortPhonetisch.Leave, AutorPhonetisch_Filter.Leave, Autorteile_Filter.Leave, Titelart_Filter.Leave, Titelkategorisierung_Filter_text.Leave, Band_Filter.Leave, Einband_Filter.Leave, MassstabVon_Filter.Leave, Sprachschluessel_Filter.Leave, Laenderkennschluessel_Filter.Leave, DDCSachgruppe_Filter.Leave, Erscheinungsjahr_Filter.Leave, Teilschlagwort_Filter.Leave, Schlagwortkette_Filter.Leave, BSBestellNr_Filter.Leave, Auslieferung_Filter.Leave, Zugangsdatum_Bis_Filter.Leave, MassstabBis_Filter.Leave, Erscheinungsjahr_bis_Filter.Leave, Erscheinungsjahr_von_Filter.Leave, Zugangsdatum_von_Filter.Leave, Aenderungsdatum_von_Filter.Leave, Aenderungsdatum_bis_Filter.Leave, SearchIndex_Filter.Leave, Kondition_Filter.Leave, Brand_Filter.Leave, City_Filter.Leave, Composer_Filter.Leave, Conductor_Filter.Leave, Hersteller_Filter.Leave, MusicLabel_Filter.Leave, AudienceRating_Filter.Leave, Director_Filter.Leave, Artist_Filter.Leave, Volltext_filter.Leave, FilmFormat_Filter.Leave, Medium_BookLooker_Filter.Leave, Schulbuchnummer_Filter.Leave, Sprache_Filter_KNV.Leave, Sprache_Filter_Bratavan.Leave, Sprache_Filter_ZVAB.Leave, Sprache_Filter_VLB.Leave, cmb_KOE_Warengruppenindex.Leave, cmb_KOE_Warengruppe.Leave, Titelkategorisierung_Filter.Leave, Warengruppenindex_Filter.Leave, UmbreitNr_Filter.Leave, cmb_UmbreitEinschraenkung.Leave, Sprache_Filter_Umbreit.Leave, ArtikelNr_Filter.Leave, Besonderheiten_Filter.Leave, KundenNr_Filter.Leave, Kundengruppe_Filter.Leave
        Try
            CType(sender, Control).BackColor = Color.White
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on KeyUp of EAN_Filter and ISBN_Filter, so it sees the text after the released key has
    ''' taken effect and after the KeyDown handlers below have run. An empty box is left untouched
    ''' and keeps whatever colour it already has.
    ''' </summary>
    Private Sub ISBN_Filter_TextChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EAN_Filter.KeyUp, ISBN_Filter.KeyUp
        If CType(sender, Object).text <> "" Then
            'auf Bindestriche testen
            CType(sender, TextBox).Text = CType(sender, TextBox).Text.Replace("-", "")
            ' objEAN gets the hyphen-free text in both strW and Value before IsISBN and IsEAN are
            ' read below, so its verdict refers to the current box content.
            objEAN.strW = Replace(CType(sender, Object).Text, "-", "")
            ' The length range 10 to 13 is checked on the stripped text first. For example,
            ' '3-16-14' becomes '31614', which has five characters, so it turns orange without
            ' consulting objEAN. Only texts of 10 to 13 characters reach the IsISBN/IsEAN test,
            ' which gives yellow for neither and the focus colour for either.
            objEAN.Value = Replace(CType(sender, Object).Text, "-", "")
            'Prüfziffer überprüfen
            If Len(CType(sender, Object).Text) > 13 Then
                ' eine EAN darf nicht grösser als 13 Ziffern sein
                CType(sender, Object).BackColor = Color.Orange
            ElseIf Len(CType(sender, Object).Text) < 10 Then
                ' eine EAN darf nicht kleiner als 10 Ziffern sein
                CType(sender, Object).BackColor = Color.Orange

            ElseIf Not objEAN.IsISBN And Not objEAN.IsEAN Then
                ' wenn es weder eine EAN noch eine ISBN ist muss die Hintergrundfarbe anders als gewohnt sein!
                CType(sender, Object).BackColor = Color.Yellow
            ElseIf objEAN.IsISBN Or objEAN.IsEAN Then
                ' wenn es nun eine ISBN oder eine EAN ist, bekommt das Feld die Fokusfarbe
                ' wenn dann die EAN eingefügt wird, wird sofort gesucht
                CType(sender, Object).BackColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_FilterFocus)
                ' Only a Ctrl+V release on a recognised ISBN or EAN starts a search, while typing
                ' a code key by key only colours the box. The main search term is cleared first so
                ' that StichwortBasteln rebuilds the search string with it empty, and
                ' NachArtikelSuchen is called only after that rebuild.
                If e.KeyCode = Keys.V And e.Modifiers = Keys.Control Then
                    'EAN als Kopie in der Zwischenablage: Suchbegriff löschen und Suchstring neu erzeugen, 
                    'danach direkt Suchstart aufrufen
                    ObjectHandler.MainForm.Suchbegriff.Text = ""
                    objSuchString.StichwortBasteln()
                    ObjectHandler.MainForm.NachArtikelSuchen(True, False)
                End If
            Else
                CType(sender, Object).BackColor = Color.FromArgb(ObjectHandler.Grunddaten.Allgemein.Color_FilterFocus)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each KeyDown handler from here on passes sender, the key arguments and False unchanged to
    ''' checkAktiveDatabasesForRegister. They differ only in which filter control they are wired to.
    ''' </summary>
    Private Sub Autor_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Autor_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Warengruppe_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Warengruppe_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    ''' <summary>
    ''' For EAN_Filter and ISBN_Filter this KeyDown call comes before the KeyUp handler above, so it
    ''' sees the text before the current key is applied and before that handler strips any hyphens.
    ''' </summary>
    Private Sub EAN_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EAN_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub ISBN_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ISBN_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Titel_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Titel_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Schlagwort_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Schlagwort_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Reihe_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Reihe_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Stichwort_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Stichwort_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Verlag_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Verlag_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Autorteile_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Autorteile_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Band_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Band_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Einband_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Einband_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

    Private Sub Erscheinungsjahr_Filter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Erscheinungsjahr_Filter.KeyDown
        checkAktiveDatabasesForRegister(sender, e, False)
    End Sub

End Class
