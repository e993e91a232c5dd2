''' <summary>
''' Callers use these same numbers, so changing an existing value breaks the match.
''' </summary>
Public Class DruckengineConst

    '   Folgende Konstante sind in allen Druckenginebeteiligten defniert
    '   Sie dürfen als Synonymnamen verwendet werden und werden beim Aufruf
    '   des Parames an 164 oder 166 oder 165 zur Ermittlung des Steuerungsobjekts
    '   in der Datenbank hinzugenommen
    '   Die Nummerngruppe muß um mindestens einen Namensraum abgegrenzt werden
    '   um Konflikte mit lokalen Definitionen auszuschließen
    '   Namensraum Druckengine liegt bei 10..999

    '   Blanketts und Formulare
    Public Const cStatusBlankett = 10
    Public Const cStatusAngebot = 20
    Public Const cStatusMaterialBedarf = 30
    Public Const cStatusAuftragBestätigung = 40
    Public Const cStatusLieferschein = 50
    Public Const cStatusAbschlagRechnung = 60
    Public Const cStatusSchlußRechnung = 70
    Public Const cStatusGutschrift = 80
    Public Const cStatusBestellung = 90

    ''' <summary>
    ''' The Kleinteile codes continue the same ten-step sequence as the status codes. Every value
    ''' must stay unique across both groups.
    ''' </summary>
    Public Const cKleinteileRechung = 100
    Public Const cKleinteileSammelRechnung = 110
    Public Const cKleinteileWartungRechnung = 120

    Public Const cStatusMahnung = 130

    Public Const cKleinteileArbeitsAuftrag = 140
    Public Const cKleinteileWartungsAuftrag = 150
    Public Const cKleinteileKulanz = 160
    Public Const cKleinteileGarantie = 170

    Public Const cGlobalesFormular = "$GLOBAL$"

    '   Aufträge
    Public Const cAuftrag_BlankoAufmaß = 1600
    ''' <summary>
    ''' The job list codes run consecutively from 1600, but 1604 is not assigned.
    ''' </summary>
    Public Const cAuftrag_Kalkulationsliste = 1601
    Public Const cAuftrag_LagerMengenCheck = 1602
    Public Const cAuftrag_LagerBuchungsProtokoll = 1603
    Public Const cAuftrag_SollIstAuswertung = 1605
    Public Const cAuftrag_REBImportNichtVerarbeitbar = 1606
    Public Const cAuftrag_PreisePrüfenProtokoll = 1607
    Public Const cAuftrag_Listenausdrucke = 1608
    Public Const cAuftrag_Detaillisten = 1609
    Public Const cAuftrag_Aufmasslisten = 1610
    Public Const cAuftrag_AufmassSpiegel = 1611
    Public Const cAuftrag_AufmassGegenüberstellung = 1612
    Public Const cAuftrag_AufmassABRechAbgerechnet = 1613
    Public Const cAuftrag_Notizblatt = 1614
    Public Const cRegie_Listenausdrucke = 1615
    Public Const cRegie_Detaillisten = 1616

    '   Vorlagen für ausgewählte Listenausdrucke
    Public Const cAuftrag_Listenausdrucke_Vorlage_HalfertigeLeistungen As Integer = Auftrag_Listenausdrucke_Vorlagen.HalbfertigeLeistungen

    '	Enumeration Vorlage Auftrag_Aufmasslisten
    Public Enum Auftrag_Aufmass_Vorlagen
        ''' <summary>
        ''' The following members count up from here, so ExcelExport = 4 and REBExport = 5.
        ''' </summary>
        Spalten = 3
        ExcelExport
        REBExport
    End Enum

    '	Enumeration Vorlage Auftrag_Detaillisten
    Public Enum Auftrag_Detaillisten_Vorlagen
        Kalkulationsliste = 1
        Gesamtkalkulation
        SollIstVergleichKalkulation
    End Enum

    '	Enumeration Vorlage Auftrag_Listenausdrucke
    Public Enum Auftrag_Listenausdrucke_Vorlagen
        Detailliste = 1
        Kurzliste
        ''' <summary>
        ''' The constant cAuftrag_Listenausdrucke_Vorlage_HalfertigeLeistungen takes its value from
        ''' this member, which is 3. Inserting or reordering members changes that constant too.
        ''' </summary>
        HalbfertigeLeistungen
    End Enum

    '	Enumeration Vorlage Regie_Detaillisten
    Public Enum Regie_Detaillisten_Vorlagen
        ''' <summary>
        ''' This enum uses the same member names and values (1, 2, 3) as
        ''' Auftrag_Detaillisten_Vorlagen.
        ''' </summary>
        Kalkulationsliste = 1
        Gesamtkalkulation
        SollIstVergleichKalkulation
    End Enum

    '	Enumeration Vorlage Regie_Listenausdrucke
    Public Enum Regie_Listenausdrucke_Vorlagen
        Detailliste = 1
        Kurzliste
        HalbfertigeLeistungen
    End Enum

    Public Const cKundendienst_Arbeitsauftrag = 6430

End Class
