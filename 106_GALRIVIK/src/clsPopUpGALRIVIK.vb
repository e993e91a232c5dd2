' Builds a popup menu of bestseller and novelty list queries and, when an entry is clicked, runs
' that query on a background thread against one of two databases. initBratavanPopup sets the label
' prefix, builds one top-level entry with seven submenus and shows the popup; each init method
' binds its entries to parameterless handlers. Each handler assembles a fixed query string and an
' info text and passes both to startBratavanSearch. That method reads DBSearch at click time to
' pick the database, switches the main form to it, starts the worker thread and shows the wait
' display. initKOEPopup reuses the same menu and must set DBSearch to KOE only after
' initBratavanPopup returns.
Imports Quatero.Basis


Public Class clsPopUpGALRIVIK
    ''' <summary>
    ''' Used only by the Focus and Spiegel handlers, which ask it for the week value that goes into
    ''' their query keys and texts.
    ''' </summary>
    Dim objutil As New clsUtils
    ''' <summary>
    ''' Set by initBratavanPopup, initKOEPopup and startBratavanSearch. It is read when a menu entry is
    ''' clicked, so its value at click time decides the database.
    ''' </summary>
    Dim DBSearch As RegisterDB
    ''' <summary>
    ''' Prefix for menu labels and info text. It is replaced on every initBratavanPopup call.
    ''' </summary>
    Dim m_initialText As String = "Bratavan"
   
    ''' <summary>
    ''' Builds and shows the popup under sender. One top-level entry holds seven submenus, and each
    ''' init method below fills its submenu with entries that call startBratavanSearch.
    ''' </summary>
    Public Sub initBratavanPopup(ByVal sender As Control, ByVal KOESuche As Boolean)
        ' KOESuche only chooses the label prefix here; the database is decided separately through
        ' DBSearch.
        If KOESuche Then
            m_initialText = "Könemann"
        Else
            m_initialText = "Bratavan"
        End If
        ' Every popup starts on Bratavan. Only initKOEPopup switches to KOE, and only after this
        ' method returns.
        DBSearch = RegisterDB.Bratavan
        ' The popup is anchored to the control that was passed in, so each call builds a new menu
        ' tree for that control.
        Dim popuplibri As New Quatero.Basis.Forms.PopUp(sender)


        '' Bratavan 
        Dim cmdBratavanAbrufen As New Quatero.Basis.Forms.PopUpMenuItem("Bestsellerlisten abrufen")
        ' These submenu labels take the prefix once, when the popup is built. The entries added by
        ' the init methods have fixed labels without it.
        Dim cmdhightlight As New Quatero.Basis.Forms.PopUpMenuItem(m_initialText & " Highlights")
        Dim cmdInterbestseller As New Quatero.Basis.Forms.PopUpMenuItem(m_initialText & " Internationale Bestseller")
        Dim cmdIntNovi As New Quatero.Basis.Forms.PopUpMenuItem(m_initialText & " Internationale Novitäten")
        Dim cmdnovi As New Quatero.Basis.Forms.PopUpMenuItem(m_initialText & " Novitäten")
        Dim cmdMusikalien As New Quatero.Basis.Forms.PopUpMenuItem(m_initialText & " Musikalien")
        Dim cmdFocusBestell As New Quatero.Basis.Forms.PopUpMenuItem(m_initialText & " Focus Bestseller")
        Dim cmdSpiegelBestell As New Quatero.Basis.Forms.PopUpMenuItem(m_initialText & " Spiegel Bestseller")

        ' Each submenu is attached to the top-level entry and then filled by its init method. The
        ' pairs run in the same order as the labels above.
        cmdBratavanAbrufen.AddItemMenue(cmdhightlight)
        initBratavanHighlights(cmdhightlight)
        cmdBratavanAbrufen.AddItemMenue(cmdInterbestseller)
        initIntBestseller(cmdInterbestseller)
        cmdBratavanAbrufen.AddItemMenue(cmdIntNovi)
        initIntNovi(cmdIntNovi)
        cmdBratavanAbrufen.AddItemMenue(cmdnovi)
        initNovi(cmdnovi)
        cmdBratavanAbrufen.AddItemMenue(cmdMusikalien)
        initMusikalien(cmdMusikalien)
        cmdBratavanAbrufen.AddItemMenue(cmdFocusBestell)
        initFocusBestseller(cmdFocusBestell)
        cmdBratavanAbrufen.AddItemMenue(cmdSpiegelBestell)
        initSpiegelBestseller(cmdSpiegelBestell)

        ' Show runs only after the whole tree is built and attached, so the popup opens complete.
        popuplibri.AddItemMenue(cmdBratavanAbrufen)
        popuplibri.Show()
    End Sub

    ''' <summary>
    ''' Attaches ten Highlights entries. Each handler is a Sub without parameters, and Visual
    ''' Basic's relaxed delegate conversion lets AddressOf bind it to System.EventHandler, so the
    ''' sender and event arguments are dropped.
    ''' </summary>
    Private Sub initBratavanHighlights(ByRef item As Quatero.Basis.Forms.PopUpMenuItem)

        item.AddItem("Highlights Audiobooks", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightAudioBooks))

        item.AddItem("Highlights Belle HC", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightBelleHC))

        item.AddItem("Highlights Belle TB", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightBelleTB))

        item.AddItem("Highlights Geschenkbuch", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightGeschenkbuch))

        item.AddItem("Highlights Kinder- Jugendbuch", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightKinderJugendbuch))

        item.AddItem("Highlights Kochen", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightKochen))

        item.AddItem("Highlights Krimi", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightKrimi))

        item.AddItem("Highlights Modernes Antiquariat", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightModAntiquariat))

        item.AddItem("Highlights Sachbuch", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightSachbuch))

        item.AddItem("Highlights Scients Fiction und Fantasy", "Suchen", New System.EventHandler(AddressOf searchBratavanHighlightSciFi))

    End Sub

    ''' <summary>
    ''' Attaches seven entries for international bestsellers, one per language, with English split
    ''' into general and non-fiction.
    ''' </summary>
    Private Sub initIntBestseller(ByVal item As Quatero.Basis.Forms.PopUpMenuItem)

        item.AddItem("Bestseller Englisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntBestEnglish))

        item.AddItem("Bestseller Englisch Non Fiction", "Suchen", New System.EventHandler(AddressOf searchBratavanIntBestEngNonFic))

        item.AddItem("Bestseller Französisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntBestFranzoesisch))

        item.AddItem("Bestseller Spanisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntBestSpanisch))

        item.AddItem("Bestseller Italienisch", "Suchen", New System.EventHandler(AddressOf searchBratavanBestIntItalienisch))

        item.AddItem("Bestseller Russisch", "Suchen", New System.EventHandler(AddressOf searchBratavanBestIntRussisch))

        item.AddItem("Bestseller Türkisch", "Suchen", New System.EventHandler(AddressOf searchBratavanBestIntTuerkisch))

    End Sub

    ''' <summary>
    ''' These labels are the same as in initIntBestseller, but each entry is wired to a
    ''' searchBratavanIntNovi handler. After a click the info text therefore reads "Internationale
    ''' Novitäten".
    ''' </summary>
    Private Sub initIntNovi(ByVal item As Quatero.Basis.Forms.PopUpMenuItem)

        item.AddItem("Bestseller Englisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntNoviEnglish))

        item.AddItem("Bestseller Französisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntNoviFranzoesisch))

        item.AddItem("Bestseller Spanisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntNoviSpanisch))

        item.AddItem("Bestseller Italienisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntNoviItalienisch))

        item.AddItem("Bestseller Russisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntNoviRussisch))

        item.AddItem("Bestseller Türkisch", "Suchen", New System.EventHandler(AddressOf searchBratavanIntNoviTuerkisch))

    End Sub

    ''' <summary>
    ''' Attaches eleven novelty entries, from Audiobooks through Spiele und Puzzles, bound to the
    ''' seachBratavanNovi handlers.
    ''' </summary>
    Private Sub initNovi(ByVal item As Quatero.Basis.Forms.PopUpMenuItem)


        item.AddItem("Novitäten Audiobooks", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviAudiobooks))

        item.AddItem("Novitäten Belletristik HC", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviBelletristikHC))

        item.AddItem("Novitäten Belletristik TB", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviBelletristikTB))

        item.AddItem("Novitäten Geschenkbuch", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviGeschenkbuch))

        item.AddItem("Novitäten Kinder- und Jugendbuch", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviKinderJugendbuch))

        item.AddItem("Novitäten Kochen", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviKochen))

        item.AddItem("Novitäten Krimi", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviKrimi))

        item.AddItem("Novitäten Sachbuch", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviSachbuch))

        item.AddItem("Novitäten Science Fiction", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviSciFi))

        item.AddItem("Novitäten DVD", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviDVD))

        item.AddItem("Novitäten Spiele und Puzzles", "Suchen", New System.EventHandler(AddressOf seachBratavanNoviSpielePuzzle))

    End Sub

    ''' <summary>
    ''' Attaches four Musikalien entries, each bound to a seachBratavanMusik handler.
    ''' </summary>
    Private Sub initMusikalien(ByVal item As Quatero.Basis.Forms.PopUpMenuItem)

        item.AddItem("Liederbücher und Songbooks", "Suchen", New System.EventHandler(AddressOf seachBratavanMusikSongbooks))

        item.AddItem("Schulen für den Instrumentalunterricht", "Suchen", New System.EventHandler(AddressOf seachBratavanMusikSchulen))

        item.AddItem("Noten", "Suchen", New System.EventHandler(AddressOf seachBratavanMusikNoten))

        item.AddItem("Musikinstrumente", "Suchen", New System.EventHandler(AddressOf seachBratavanMusikInstrumente))
    End Sub

    ''' <summary>
    ''' Attaches three Focus entries. Their handlers build week-dependent queries, unlike the fixed
    ''' Highlights and Novitäten ones.
    ''' </summary>
    Private Sub initFocusBestseller(ByVal item As Quatero.Basis.Forms.PopUpMenuItem)

        item.AddItem("Focus Bestseller Literatur", "Suchen", New System.EventHandler(AddressOf seachBratavanFocusLiteratur))

        item.AddItem("Focus Bestseller Ratgeber", "Suchen", New System.EventHandler(AddressOf seachBratavanFocusRatgeber))

        item.AddItem("Focus Bestseller Sachbuch", "Suchen", New System.EventHandler(AddressOf seachBratavanFocusSachbuch))

    End Sub

    ''' <summary>
    ''' Attaches eight Spiegel entries. All of their handlers include the current week in the query,
    ''' just as the Focus handlers do.
    ''' </summary>
    Private Sub initSpiegelBestseller(ByVal item As Quatero.Basis.Forms.PopUpMenuItem)
        item.AddItem("Spiegel Bestseller Hardcover Belletristik", "Suchen", New System.EventHandler(AddressOf seachBratavanSpiegelBelletristikHC))

        item.AddItem("Spiegel Bestseller Hardcover Sachbuch", "Suchen", New System.EventHandler(AddressOf seachBratavanSpiegelSachbuchHC))

        item.AddItem("Spiegel Bestseller Paperback Belletristik", "Suchen", New System.EventHandler(AddressOf searchBratavanSpiegelPaperbackBel))

        item.AddItem("Spiegel Bestseller Paperback Sachbuch", "Suchen", New System.EventHandler(AddressOf searchBratavanSpiegelPaperbackSach))

        item.AddItem("Spiegel Bestseller Taschenbuch Belletristik", "Suchen", New System.EventHandler(AddressOf seachBratavanSpigelBelletristikTB))

        item.AddItem("Spiegel Bestseller Taschenbuch Sachbuch", "Suchen", New System.EventHandler(AddressOf seachBratavanSpiegelSachbuchTB))
       
        item.AddItem("Spiegel Bestseller Hörbuch Erwachsene", "Suchen", New System.EventHandler(AddressOf searchBratavanSpiegelHörbuchErwachsen))

        item.AddItem("Spiegel Bestseller Hörbuch Kinder", "Suchen", New System.EventHandler(AddressOf searchBratavanSpiegelHörbuchKinder))
    End Sub

    ''' <summary>
    ''' Each handler has the same shape: a literal query "(  KY.TH:&lt;code&gt; SF:(&lt;text&gt;)
    ''' KY.TH:AK)" and an info text. The prefix m_initialText is read at click time, not when the
    ''' menu is built. In a Könemann popup, for example, this entry produces the info text "Könemann
    ''' Highlights Audiobooks".
    ''' </summary>
    Private Sub searchBratavanHighlightAudioBooks()
        startBratavanSearch("(  KY.TH:AUDIO SF:(Highlights Audiobooks) KY.TH:AK)", m_initialText & " Highlights Audiobooks")
    End Sub

    Private Sub searchBratavanHighlightBelleHC()
        startBratavanSearch("(  KY.TH:BELHC SF:(Highlights Belle HC) KY.TH:AK)", m_initialText & " Highlights Belletristik Hardcover")
    End Sub

    Private Sub searchBratavanHighlightBelleTB()
        startBratavanSearch("(  KY.TH:BELTB SF:(Highlights Belle TB) KY.TH:AK)", m_initialText & " Highlights Belletristik Taschenbuch")
    End Sub

    Private Sub searchBratavanHighlightGeschenkbuch()
        startBratavanSearch("(  KY.TH:GESCH SF:(Geschenkbuch) KY.TH:AK)", m_initialText & " Highlights Geschenkbuch")
    End Sub

    Private Sub searchBratavanHighlightKinderJugendbuch()
        startBratavanSearch("(  KY.TH:KIBU SF:(Highlights Kinder- Jugendbuch) KY.TH:AK)", m_initialText & " Highlights Kinder- und Jugenbücher")
    End Sub

    Private Sub searchBratavanHighlightKochen()
        startBratavanSearch("(  KY.TH:KOCH SF:(Highlights Kochen) KY.TH:AK)", m_initialText & " Highlights Kochen")
    End Sub

    Private Sub searchBratavanHighlightKrimi()
        startBratavanSearch("(  KY.TH:KRIMI SF:(Highlights Krimi) KY.TH:AK)", m_initialText & " Highlights Krimi")
    End Sub

    Private Sub searchBratavanHighlightModAntiquariat()
        startBratavanSearch("(  KY.TH:MODER SF:(Highlights Modernes Antiquariat) KY.TH:AK)", m_initialText & " Highlights Modernes Antiquariat")
    End Sub

    Private Sub searchBratavanHighlightSachbuch()
        startBratavanSearch("(  KY.TH:SACH SF:(Highlights Sachbuch) KY.TH:AK)", m_initialText & " Highlights Sachbuch")
    End Sub

    Private Sub searchBratavanHighlightSciFi()
        startBratavanSearch("(  KY.TH:SCIFI SF:(Highlights Science Fiction und Fantasy) KY.TH:AK)", m_initialText & " Highlights Science Fiction und Fantasy")
    End Sub

    ''' <summary>
    ''' The international bestseller handlers follow the Highlights pattern with INT or INENN codes.
    ''' Only the code and the SF text change from entry to entry.
    ''' </summary>
    Private Sub searchBratavanIntBestEnglish()
        startBratavanSearch("(  KY.TH:INTEN SF:(Bestseller Englisch) KY.TH:AK)", m_initialText & " Internationale Bestseller Englisch")
    End Sub

    Private Sub searchBratavanIntBestEngNonFic()
        startBratavanSearch("(  KY.TH:INENN SF:(Bestseller Englisch Non Fiction) KY.TH:AK)", m_initialText & " Internationale Bestseller Englisch Non Fiction")
    End Sub

    Private Sub searchBratavanIntBestFranzoesisch()
        startBratavanSearch("(  KY.TH:INTFR SF:(Bestseller Französisch) KY.TH:AK)", m_initialText & " Internationale Bestseller Französisch")
    End Sub

    Private Sub searchBratavanIntBestSpanisch()
        startBratavanSearch("(  KY.TH:INTSP SF:(Bestseller Spanisch) KY.TH:AK)", m_initialText & " Internationale Bestseller Spanisch")
    End Sub

    Private Sub searchBratavanBestIntItalienisch()
        startBratavanSearch("(  KY.TH:INTIT SF:(Bestseller Italienisch) KY.TH:AK)", m_initialText & " Internationale Bestseller Italienisch")
    End Sub

    Private Sub searchBratavanBestIntRussisch()
        startBratavanSearch("(  KY.TH:INTRU SF:(Bestseller Russisch) KY.TH:AK)", m_initialText & " Internationale Bestseller Russisch")
    End Sub

    Private Sub searchBratavanBestIntTuerkisch()
        startBratavanSearch("(  KY.TH:INTTU SF:(Bestseller Türkisch) KY.TH:AK)", m_initialText & " Internationale Bestseller Türkisch")
    End Sub

    ''' <summary>
    ''' The international novelty handlers use INO codes and "Novitäten &lt;language&gt;" as SF
    ''' text, and their info text names Internationale Novitäten.
    ''' </summary>
    Private Sub searchBratavanIntNoviEnglish()
        startBratavanSearch("(  KY.TH:INOEN SF:(Novitäten Englisch) KY.TH:AK)", m_initialText & " Internationale Novitäten Englisch")
    End Sub

    Private Sub searchBratavanIntNoviFranzoesisch()
        startBratavanSearch("(  KY.TH:INOFR SF:(Novitäten Französisch) KY.TH:AK)", m_initialText & " Internationale Novitäten Französisch")
    End Sub

    Private Sub searchBratavanIntNoviSpanisch()
        startBratavanSearch("(  KY.TH:INOSP SF:(Novitäten Spanisch) KY.TH:AK)", m_initialText & " Internationale Novitäten Spanisch")
    End Sub

    Private Sub searchBratavanIntNoviItalienisch()
        startBratavanSearch("(  KY.TH:INOIT SF:(Novitäten Italienisch) KY.TH:AK)", m_initialText & " Internationale Novitäten Italienisch")
    End Sub

    Private Sub searchBratavanIntNoviRussisch()
        startBratavanSearch("(  KY.TH:INORU SF:(Novitäten Russisch) KY.TH:AK)", m_initialText & " Internationale Novitäten Russisch")
    End Sub

    Private Sub searchBratavanIntNoviTuerkisch()
        startBratavanSearch("(  KY.TH:INOTU SF:(Novitäten Türkisch) KY.TH:AK)", m_initialText & " Internationale Novitäten Türkisch")
    End Sub


    ''' <summary>
    ''' The national novelty handlers use NOV codes. Their info texts can differ slightly from the
    ''' SF text, for example "Geschenkbücher" against "Geschenkbuch".
    ''' </summary>
    Private Sub seachBratavanNoviAudiobooks()
        startBratavanSearch("(  KY.TH:NOVAU SF:(Novitäten Audiobooks) KY.TH:AK)", m_initialText & " Novitäten Audiobooks")
    End Sub

    Private Sub seachBratavanNoviBelletristikHC()
        startBratavanSearch("(  KY.TH:NOVBH SF:(Novitäten Belletristik HC) KY.TH:AK)", m_initialText & " Novitäten Belletristik Hardcover")
    End Sub

    Private Sub seachBratavanNoviBelletristikTB()
        startBratavanSearch("(  KY.TH:NOVBT SF:(Novitäten Belletristik TB) KY.TH:AK)", m_initialText & " Novitäten Belletristik Taschenbuch")
    End Sub

    Private Sub seachBratavanNoviGeschenkbuch()
        startBratavanSearch("(  KY.TH:NOVGE SF:(Novitäten Geschenkbuch) KY.TH:AK)", m_initialText & " Novitäten Geschenkbücher")
    End Sub

    Private Sub seachBratavanNoviKinderJugendbuch()
        startBratavanSearch("(  KY.TH:NOVKI SF:(Novitäten Kinder- und Jugendbuch) KY.TH:AK)", m_initialText & " Novitäten Kinder- und Jugendbücher")
    End Sub

    Private Sub seachBratavanNoviKochen()
        startBratavanSearch("(  KY.TH:NOVKO SF:(Novitäten Kochen) KY.TH:AK)", m_initialText & " Novitäten Kochen")
    End Sub

    Private Sub seachBratavanNoviKrimi()
        startBratavanSearch("(  KY.TH:NOVKR SF:(Novitäten Krimi) KY.TH:AK)", m_initialText & " Novitäten Krimi")
    End Sub

    Private Sub seachBratavanNoviSachbuch()
        startBratavanSearch("(  KY.TH:NOVSA SF:(Novitäten Sachbuch) KY.TH:AK)", m_initialText & " Novitäten Sachbuch")
    End Sub

    Private Sub seachBratavanNoviSciFi()
        startBratavanSearch("(  KY.TH:NOVSF SF:(Novitäten Science Fiction) KY.TH:AK)", m_initialText & " Novitäten Science Fiction")
    End Sub

    Private Sub seachBratavanNoviDVD()
        startBratavanSearch("(  KY.TH:NOVDV SF:(Novitäten DVD) KY.TH:AK)", m_initialText & " Novitäten DVD")
    End Sub

    Private Sub seachBratavanNoviSpielePuzzle()
        startBratavanSearch("(  KY.TH:NOVSP SF:(Novitäten Spiele und Puzzles) KY.TH:AK)", m_initialText & " Novitäten Spiele und Puzzle")
    End Sub

    ''' <summary>
    ''' The Musikalien handlers use MUSI codes. The SF text is passed unchanged inside the query
    ''' string.
    ''' </summary>
    Private Sub seachBratavanMusikSongbooks()
        startBratavanSearch("(  KY.TH:MUSIL SF:(Liederbücher & Songbooks) KY.TH:AK)", m_initialText & " Musikalien Liederbücher und Musikalien")
    End Sub

    Private Sub seachBratavanMusikSchulen()
        startBratavanSearch("(  KY.TH:MUSIS SF:(Schulen für den Instrumentalunterricht) KY.TH:AK)", m_initialText & " Musikalien Schulen für den Intrumentalunterricht")
    End Sub

    Private Sub seachBratavanMusikNoten()
        startBratavanSearch("(  KY.TH:MUSIN SF:(Noten) KY.TH:AK)", m_initialText & " Musikalien Noten")
    End Sub

    Private Sub seachBratavanMusikInstrumente()
        startBratavanSearch("(  KY.TH:MUSII SF:(Musikinstrumente) KY.TH:AK)", m_initialText & " Musikalien Musikinstrumente")
    End Sub

    ''' <summary>
    ''' The week value is appended straight to the code and also follows "KW" in the SF text. If
    ''' getCalenderWeekBestseller returns 12, the key is KY.TH:FBL12 and the SF text is "Focus
    ''' Bestseller Literatur KW 12". The info text has no m_initialText prefix, so it is the same in
    ''' both modes.
    ''' </summary>
    Private Sub seachBratavanFocusLiteratur()
        startBratavanSearch("(  KY.TH:FBL" & objutil.getCalenderWeekBestseller(Now) & " SF:(Focus Bestseller Literatur KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Focus Bestseller Literatur KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    Private Sub seachBratavanFocusRatgeber()
        startBratavanSearch("(  KY.TH:FBR" & objutil.getCalenderWeekBestseller(Now) & " SF:(Focus Bestseller Ratgeber KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Focus Bestseller Ratgeber KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    Private Sub seachBratavanFocusSachbuch()
        startBratavanSearch("(  KY.TH:FBS" & objutil.getCalenderWeekBestseller(Now) & " SF:(Focus Bestseller Sachbuch KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Focus Bestseller Sachbuch KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    ''' <summary>
    ''' The Spiegel handlers build the key from a three-letter code and the week value, in the same
    ''' way as the Focus handlers, and their info text also has no prefix.
    ''' </summary>
    Private Sub seachBratavanSpiegelBelletristikHC()
        startBratavanSearch("(  KY.TH:SHB" & objutil.getCalenderWeekBestseller(Now) & " SF: (Spiegel Bestseller Hardcover Belletristik KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Hardcover Belletristik KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    Private Sub seachBratavanSpiegelSachbuchHC()
        startBratavanSearch("(  KY.TH:SHS" & objutil.getCalenderWeekBestseller(Now) & " SF:(Spiegel Bestseller Hardcover Sachbuch KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Hardcover Sachbuch KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    Private Sub seachBratavanSpigelBelletristikTB()
        startBratavanSearch("(  KY.TH:STB" & objutil.getCalenderWeekBestseller(Now) & " SF:(Spiegel Bestseller Taschenbuch Belletristik KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Taschenbuch Belletristik KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    Private Sub seachBratavanSpiegelSachbuchTB()
        startBratavanSearch("(  KY.TH:STS" & objutil.getCalenderWeekBestseller(Now) & " SF:(Spiegel Bestseller Taschenbuch Sachbuch KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Taschenbuch Sachbuch KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    ''' <summary>
    ''' The Paperback handlers use the SPS and SPB codes and are otherwise built like the other
    ''' Spiegel handlers.
    ''' </summary>
    Private Sub searchBratavanSpiegelPaperbackSach()
        startBratavanSearch("(  KY.TH:SPS" & objutil.getCalenderWeekBestseller(Now) & " SF:(Spiegel Bestseller Paperback Sachbuch KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Paperback Sachbuch KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    Private Sub searchBratavanSpiegelPaperbackBel()
        startBratavanSearch("(  KY.TH:SPB" & objutil.getCalenderWeekBestseller(Now) & " SF:(Spiegel Bestseller Paperback Belletristik KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Paperback Belletristik KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    ''' <summary>
    ''' The Hörbuch handlers use SHK and SHE. Visual Basic allows the ö in the identifier, and these
    ''' names match the AddressOf references in initSpiegelBestseller.
    ''' </summary>
    Private Sub searchBratavanSpiegelHörbuchKinder()
        startBratavanSearch("(  KY.TH:SHK" & objutil.getCalenderWeekBestseller(Now) & " SF:(Spiegel Bestseller Hörbuch Kinder KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Hörbuch Kinder KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    Private Sub searchBratavanSpiegelHörbuchErwachsen()
        startBratavanSearch("(  KY.TH:SHE" & objutil.getCalenderWeekBestseller(Now) & " SF:(Spiegel Bestseller Hörbuch Erwachsene KW " & objutil.getCalenderWeekBestseller(Now) & ") KY.TH:AK)", "Spiegel Bestseller Hörbuch Erwachsene KW " & objutil.getCalenderWeekBestseller(Now))
    End Sub

    ''' <summary>
    ''' Every menu handler ends up here. SuchString is the query for the worker and InfoText is the
    ''' label shown to the user. The steps run in this order: pause the search, fill the search box,
    ''' choose the database and toggle, post the info message, start the worker and show the wait
    ''' display.
    ''' </summary>
    Private Sub startBratavanSearch(ByVal SuchString As String, ByVal InfoText As String)

        ' Called first, before the search box text and the database toggle are changed for the new
        ' request.
        ObjectHandler.MainForm.sucheAnhalten(True)
        ' CType throws an InvalidCastException if Suchbegriff is not a TextBox. The info text, not
        ' the query, is what ends up in the search box.
        CType(ObjectHandler.MainForm.Suchbegriff, TextBox).Text = InfoText
        Dim objBratavan As clsBratavanApi
        ' The clsBratavanApi constructor flag and curDB must agree: True goes with DB_KOE and False
        ' with DB_Bratavan. The main form toggle is switched to the same database so the results land
        ' in the matching view.
        If DBSearch = RegisterDB.KOE Then
            ' ToogleSuche is called like a click handler, with the KOE button as sender and an
            ' empty EventArgs.
            ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_KOE, New EventArgs, False, False)
            objBratavan = New clsBratavanApi(True)
            objBratavan.curDB = SuchArt.DB_KOE
        Else
            ' Any value other than KOE, including an unset field, is treated as Bratavan and stored
            ' back, so later searches from this instance stay on Bratavan until initKOEPopup runs
            ' again.
            DBSearch = RegisterDB.Bratavan
            ObjectHandler.MainForm.ToogleSuche(ObjectHandler.MainForm.cmd_Bratavan, New EventArgs, False, False)
            objBratavan = New clsBratavanApi(False)
            objBratavan.curDB = SuchArt.DB_Bratavan
        End If

        ' The doubled quotes in the literal produce single quotes in the message. For example, the
        ' result is: Die Liste "Bratavan Highlights Krimi" wird abgerufen.
        ObjectHandler.MainForm.SetInfoLeiste.Invoke("Die Liste """ & InfoText & """ wird abgerufen", HinweisTyp.Ok)
        ' Each search replaces the thread reference stored in ThreadHandler.BratavanBestsellerThread.
        ' Only the latest request stays reachable there.
        ThreadHandler.BratavanBestsellerThread = New System.Threading.Thread(AddressOf objBratavan.loadBestseller)
        ' SuchString reaches loadBestseller only as the argument to Start. The handlers never
        ' touch the worker directly.
        ThreadHandler.BratavanBestsellerThread.Start(SuchString)
        ' The wait display is owned by the main form and appears only after the worker thread has
        ' been started.
        ObjectHandler.WaitHandler.show(ObjectHandler.MainForm)

    End Sub

    ''' <summary>
    ''' Same menu as Bratavan with the Könemann prefix. Searches go to the KOE database through
    ''' DBSearch.
    ''' </summary>
    Public Sub initKOEPopup(Sender As Control)
        initBratavanPopup(Sender, True)
        ' Must stay after the call above: initBratavanPopup sets DBSearch back to Bratavan, so assigning
        ' KOE first would be overwritten. The menu handlers read DBSearch only when an entry is
        ' chosen, so this value decides which database all the entries of this popup search.
        DBSearch = RegisterDB.KOE
    End Sub
End Class
