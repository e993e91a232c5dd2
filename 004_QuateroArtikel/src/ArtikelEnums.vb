''' <summary>Mode of the article and stock screens (LagerMain.BearbeitungsStatus).</summary>
Public Enum ArtikelStatus
    Ansehen
    Anlegen
    Bearbeiten
End Enum

''' <summary>Mode of the supplier screen (Artikel_Händler.BearbeitungsStatus).</summary>
Public Enum ArtikelHändlerStatus
    Ansehen
    Anlegen
    Bearbeiten
    SHKConnectEintragen
End Enum

''' <summary>
''' What the article finder is opened for; the name also keys its saved layout in the registry.
''' </summary>
Public Enum ArtikelMaskenModus
    Finder_Artikelbearbeitung
    Finder_LagerBearbeitung
    Finder_Dialog
    Finder_Tabelle
End Enum

''' <summary>The finder's layout setting (Artikel_GlobalVar.Artikel_MaskenArt, 0 unless set).</summary>
Public Enum ArtikelMaskenArt
    Standard
End Enum

''' <summary>Where the finder's rows come from; the article table unless set.</summary>
Public Enum DatenArt
    Artikel
End Enum

''' <summary>Kinds of small orders (KleinteilKopf.Art), numbered as stored.</summary>
Public Enum VorgangsArten
    Angebot = 0
    Rechnung = 1
    Lieferschein = 2
    Sammelrechnung = 3
    Gutschrift = 4
    Arbeitsauftrag = 5
    WartungsAuftrag = 6
    Wartungsrechnung = 7
    Auftrag = 8
End Enum
