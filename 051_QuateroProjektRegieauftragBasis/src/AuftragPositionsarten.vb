Imports Quatero.ProjektRegieauftrag.Entitys
Imports Quatero.Basis.EvrovanProjektauftrag
Public Enum AuftragPositionsarten
    Z_HStufe1 = 1
    Z_HStufe2 = 2
    Z_HStufe3 = 3
    Z_HStufe4 = 4
    Z_HStufe5 = 5
    ''' <summary>
    ''' Z_Pos is 0, so an unassigned value of this enum reads as Z_Pos.
    ''' </summary>
    Z_Pos = 0
    Z_Titel = 10
    Z_Los = 20
    Z_Abschnitt = 30
    Z_Hauptabschnitt = 40
    Z_Fremdleistung = 50
    Z_StundenLohn = 60
    Z_Zuschlag = 70
    Z_ZwischenSumme = 80 'nicht in db merken
    Z_Seitenvorschub = 90
    Z_Leerzeilen = 100
    Z_GesamtSumme = 110
    Z_Textbaustein = 120
    Z_EUR_Zuschlag = 130 'Eur.posten , nur für Aufteilung auf angehakte Positionen
    ''' <summary>
    ''' Line kinds of the ZUGFeRD and range code with no twin above: free check lines, added text,
    ''' list headers and from-to lines are not sold.
    ''' </summary>
    PositionsartFreieCheckposition = 230
    Zusatztext = 240
    Listenkopf = 250
    PositionsartVonBis = 260

    ''' <summary>
    ''' Small-order (Kleinteil) line kinds with no twin above: package, sub-report sum, discount,
    ''' special service, head line, award text, comment link, assembly and single lines of outside
    ''' systems, set-article footer, small-price assembly, internal order number and commission.
    ''' </summary>
    Paket = 270
    Sumzsubreport = 280
    Rabatt = 290
    Sonderleistung = 300
    Kopfposition = 310
    PraemierteText = 320
    EMMarker_KommentarLink_10 = 330
    Zusammenstellung_itemWorksTyp = 340
    Einzelposition_0Sort_0 = 350
    Setartikelfuss = 360
    Kleinpreise_Baugruppe = 370
    InterneBestellnummer = 380
    Provision = 390

    ''' <summary>
    ''' The hierarchy bounds reuse existing values: Z_MinHierarchiestufe is 10 (Z_Titel) and
    ''' Z_MaxHierarchiestufe is 40 (Z_Hauptabschnitt), so the range 10 to 40 excludes Z_HStufe1 to
    ''' 5.
    ''' </summary>
    Z_MinHierarchiestufe = AuftragPositionsArten.Z_Titel
    Z_MaxHierarchiestufe = AuftragPositionsArten.Z_Hauptabschnitt
End Enum
