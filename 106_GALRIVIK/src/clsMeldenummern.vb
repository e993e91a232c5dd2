''' <summary>
''' Holds one code-to-text table per wholesaler. The same number means different things at different
''' wholesalers. For example, code 0 is "Titel führen wir nicht" for Bratavan but "Titel verfügbar" for
''' Umbreit. So a code must always be looked up in the table of the wholesaler that sent it.
''' </summary>
Public Class clsMeldenummern

    ''' <summary>
    ''' Status texts for the KNV wholesaler. Within this class, entries are added only in New. The
    ''' lowest code is 7, so lookups of codes 0 to 6 find nothing here, even though those codes are
    ''' filled in the KOE, Bratavan and Umbreit tables. Callers therefore need a missing-key path
    ''' for this table when they see a small code.
    ''' </summary>
    Private dicMeldenummer_KNV As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Bratavan table. It is filled last in New with texts built by getYear and getYearHalbjahr at
    ''' that moment. It has the same keys as the KOE table except 999, which only KOE holds. A code
    ''' looked up in the wrong one of these two tables can still find a text, so the choice of table
    ''' rests with the caller.
    ''' </summary>
    Private dicMeldenummer_Bratavan As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Umbreit table. All its texts are fixed literals with no year appended, so its content does
    ''' not depend on when the instance is created. Its highest code is 99. Any of the three-digit
    ''' codes found in the Bratavan and KOE tables, such as 101 or 950, is absent here.
    ''' </summary>
    Private dicMeldenummer_Umbreit As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' KOE table. It is filled before Umbreit and Bratavan, and it shares their constructor-time
    ''' clock reads. Its month and half-year texts may therefore carry the same appended year as
    ''' Bratavan's. Code 999 exists only in this table.
    ''' </summary>
    Private dicMeldenummer_KOE As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Buchfreund table with just codes 2 and 3. Every other code, including 0, is absent. At 2 and
    ''' 3 the other tables hold unrelated availability texts, so the table choice decides the
    ''' meaning entirely.
    ''' </summary>
    Private dicMeldenummer_Buchfreund As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Fills all five tables once per instance. Dictionary.Add throws an ArgumentException on a key
    ''' that is already present, so adding a second entry with an existing code to any one table
    ''' makes construction itself fail. The same code in different tables is fine because each
    ''' dictionary is separate. Texts that end in a year are computed here from the clock and are
    ''' not refreshed later. An instance that is kept across a month or year boundary keeps the
    ''' years it was built with, and a new instance is needed to get current ones.
    ''' </summary>
    Public Sub New()
        ' Both Buchfreund texts describe faults in the submitted order data (address, order
        ' number), not the availability of a title.
        dicMeldenummer_Buchfreund.Add(2, "Keine Adressdaten gefunden")
        dicMeldenummer_Buchfreund.Add(3, "Keine gültige Bestellnummer")

        dicMeldenummer_KNV.Add(7, "Vergriffen, keine Neuauflage, Bestellung abgelegt")
        ' The "../...." in this text, and the "..." in code 21, are stored literally. Nothing in
        ' this class fills in a month or year, unlike the KOE and Bratavan codes 101 to 116 and
        ' 301 to 316, which get a year appended.
        dicMeldenummer_KNV.Add(11, "Erscheint laut Verlag ../.... in neuer Auflage")
        dicMeldenummer_KNV.Add(12, "Nachdruck. Folgt laut Verlag ../....")
        dicMeldenummer_KNV.Add(15, "Fehlt kurzfristig am Lager")
        dicMeldenummer_KNV.Add(17, "Führen wir nicht bzw. nicht mehr")
        dicMeldenummer_KNV.Add(18, "Wird besorgt (Print-on-Demand-Titel)")
        dicMeldenummer_KNV.Add(19, "Ladenpreis aufgehoben. Führen wir nicht mehr")
        dicMeldenummer_KNV.Add(20, "Noch nicht erschienen. Bestellung nicht vorgemerkt")
        dicMeldenummer_KNV.Add(21, "Noch nicht erschienen. Erscheint laut Verlag ...")
        dicMeldenummer_KNV.Add(22, "Terminauftrag, vorgemerkt")
        dicMeldenummer_KNV.Add(24, "Erscheint nicht laut Verlag")
        dicMeldenummer_KNV.Add(25, "Titel neu aufgenommen. Noch nicht am Lager")
        dicMeldenummer_KNV.Add(27, "Vormerkung storniert")
        dicMeldenummer_KNV.Add(28, "Titelnummer unbekannt")
        dicMeldenummer_KNV.Add(29, "ISBN oder EAN unbekannt")
        dicMeldenummer_KNV.Add(43, "Vergriffen - Neuauflage unbestimmt - Bestellung wird nicht vorgemerkt")
        dicMeldenummer_KNV.Add(59, "Bestellung storniert")
        dicMeldenummer_KNV.Add(60, "Indiziert. Führen wir nicht mehr")
        dicMeldenummer_KNV.Add(62, "Titel infolge rechtlicher Auseinandersetzungen zur Zeit nicht lieferbar. Bestellung nicht vorgemerkt")
        dicMeldenummer_KNV.Add(63, "Versandart Stornierung")
        dicMeldenummer_KNV.Add(73, "Fortsetzung")
        dicMeldenummer_KNV.Add(80, "Fehlt, da der Verlag derzeit nicht liefern kann")
        dicMeldenummer_KNV.Add(88, "Konditionsänderung durch den Verlag. Führen wir nicht mehr")
        dicMeldenummer_KNV.Add(94, "Wird zur Zeit nur ab Verlag geliefert – Bestellung nicht vorgemerkt")
        ' Code 97 is the highest KNV code. Everything from 98 upward, including the three-digit
        ' codes of the KOE and Bratavan tables, is missing here.
        dicMeldenummer_KNV.Add(97, "Print on Demand - gedruckt bei KNV (Lieferzeit: Softcover 1-3 Tage, Hardcover 4-5 Tage)")


        ' From here on the KOE table repeats the Bratavan table further down, code for code. It
        ' differs only in a few spacings and in the extra code 999. The two are separate
        ' dictionaries, so a text changed in one must be changed by hand in the other if both
        ' should stay the same.
        dicMeldenummer_KOE.Add(0, "Titel führen wir nicht")
        ' Codes 1 to 3 give a delivery period. Codes 51 to 53 further down repeat the same periods
        ' with "nicht vorgemerkt" added, so code plus 50 marks the not-reserved variant. For
        ' example, 2 is "within 6 weeks" and 52 is the same period without reservation. The
        ' Umbreit table follows the same plus-50 pairing for 1 to 3 and 51 to 53.
        dicMeldenummer_KOE.Add(1, "lieferbar innerhalb 14 Tagen")
        ' The trailing blank is part of the stored value, as it is in codes 9, 15, 41, 54, 55, 60
        ' and 61. Any exact string comparison or fixed-width output sees it. The Bratavan copy of
        ' each of these codes carries the same blank.
        dicMeldenummer_KOE.Add(2, "lieferbar innerhalb 6 Wochen ")
        dicMeldenummer_KOE.Add(3, "lieferbar innerhalb 6 Monaten")
        dicMeldenummer_KOE.Add(4, "NE - noch nicht erschienen")
        dicMeldenummer_KOE.Add(5, "NE-Erscheinen noch unbestimmt, nicht vorgemerkt")
        dicMeldenummer_KOE.Add(6, "vergriffen, Termin Neuauflage unbestimmt, nicht vorgemerkt")
        dicMeldenummer_KOE.Add(7, "vergriffen, keine Neuauflage, nicht vorgemerkt")
        dicMeldenummer_KOE.Add(9, "Bestellung unklar, bitte mit neuen Angaben neu bestellen ")
        dicMeldenummer_KOE.Add(10, "vorübergehend nicht lieferbar")
        dicMeldenummer_KOE.Add(11, "erscheint laut Verlag in neuer Auflage")
        dicMeldenummer_KOE.Add(12, "Nachdruck folgt")
        dicMeldenummer_KOE.Add(13, "Teillieferung, Rest folgt mit nächster Lieferung")
        dicMeldenummer_KOE.Add(15, "fehlt kurzfristig am Lager ")
        dicMeldenummer_KOE.Add(16, "führen/ besorgen wir nicht mehr, da nur noch als Packeinheit lieferbar")
        dicMeldenummer_KOE.Add(17, "Titel führen wir nicht bzw. nicht mehr,  bitte beim Verlag nachfragen")
        dicMeldenummer_KOE.Add(18, "Besorgungstitel")
        dicMeldenummer_KOE.Add(19, "Ladenpreis aufgehoben, führen wir nicht mehr")
        dicMeldenummer_KOE.Add(20, "Noch nicht erschienen.Termin völlig unbestimmt. Bestell.nicht vorgemerkt")
        dicMeldenummer_KOE.Add(21, "noch nicht erschienen. Erscheint lt. Verlag ...")
        dicMeldenummer_KOE.Add(22, "Beim Verlag vorübergehend nicht lieferbar")
        dicMeldenummer_KOE.Add(24, "Titel erscheint nicht laut Verlag")
        dicMeldenummer_KOE.Add(25, "Titel neu aufgenommen, noch nicht am Lager")
        dicMeldenummer_KOE.Add(26, "Wird nicht besorgt (Mindestabnahme, Verpackungseinheit, Ausland)")
        dicMeldenummer_KOE.Add(27, "Alte Vormerker gelöscht")
        dicMeldenummer_KOE.Add(28, "Bestellung ungenau. Bitte mit Titelnummer neu bestellen")
        dicMeldenummer_KOE.Add(29, "ISBN bzw. Reihen/Bandnummer nicht zu ermitteln")
        dicMeldenummer_KOE.Add(32, "Titel vom Verlag nicht angekündigt")
        dicMeldenummer_KOE.Add(33, "Titel nicht mehr im Verlagsprogramm")
        dicMeldenummer_KOE.Add(34, "Neuerscheinung / Erscheinen ungewiá")
        dicMeldenummer_KOE.Add(35, "Neuerscheinung, Erscheinen ungewiá, nicht vorgemerkt")
        dicMeldenummer_KOE.Add(37, "nicht mehr als Buch, nur noch im E - Format")
        dicMeldenummer_KOE.Add(38, "nicht mehr einzeln, nur noch als Kassette lieferbar")
        dicMeldenummer_KOE.Add(39, "bei uns nicht mehr einzeln, bitte komplett bestellen")
        dicMeldenummer_KOE.Add(40, "bei uns nicht  bzw. nicht mehr komplett, bitte Einzelbände bestellen")
        dicMeldenummer_KOE.Add(41, "bei uns ausverkauft, bitte beim Verlag bestellen ")
        dicMeldenummer_KOE.Add(42, "Vergriffen, Neuauflage/Nachdruck unbestimmt")
        dicMeldenummer_KOE.Add(43, "Vergriffen-NA /ND unbestimmt - Best. wird nicht vorgemerkt")
        dicMeldenummer_KOE.Add(44, "Vergriffen - Erscheinungstermin NA unbestimmt")
        dicMeldenummer_KOE.Add(45, "vergriffen- Termin NA/ND unbestimmt, nicht vorgemerkt")
        dicMeldenummer_KOE.Add(46, "Neuauflage erscheint in einigen Wochen/einigen Monaten")
        dicMeldenummer_KOE.Add(48, "Verlag erloschen bzw. in Konkurs/Liquidation")
        ' Same plus-50 pattern as codes 1 to 3: 51, 52 and 53 match 1, 2 and 3 in period but state
        ' that the order is not reserved.
        dicMeldenummer_KOE.Add(51, "lieferbar innerhalb 14 Tagen - Best. wird nicht vorgemerkt")
        dicMeldenummer_KOE.Add(52, "lieferbar innerhalb 6 Wochen - Best. wird nicht vorgemerkt")
        dicMeldenummer_KOE.Add(53, "lieferbar innerhalb 6 Monaten - Best. wird nicht vorgemerkt")
        dicMeldenummer_KOE.Add(54, "nicht beim angegebenen Verlag zu erhalten ")
        dicMeldenummer_KOE.Add(55, "in einem ausländischen Verlag erschienen, führen wir nicht ")
        dicMeldenummer_KOE.Add(59, "Achtung Information:Titel mit Embargo belegt/EVT:8.11.2003")
        dicMeldenummer_KOE.Add(60, "indiziert, führen wir nicht ")
        dicMeldenummer_KOE.Add(61, "Titel infolge rechtlicher Auseinandersetzung z. Zt. nicht lieferbar ")
        dicMeldenummer_KOE.Add(62, "Titel infolge rechtlicher Auseinandersetzung nicht vormerkbar")
        ' Codes 65 and 66 form a similar pair. 66 is the text of 65 with the note that the order
        ' is not reserved.
        dicMeldenummer_KOE.Add(65, "Verlag hat wegen Inventur/Betriebsferien geschlossen")
        dicMeldenummer_KOE.Add(66, "Verlag hat wegen Inventur/Betriebsferien geschlossen - Best. nicht vorgemerkt")
        dicMeldenummer_KOE.Add(67, "nicht als Einzelexemplar - bitte neu bestellen")
        dicMeldenummer_KOE.Add(68, "nur als TB lieferbar")
        dicMeldenummer_KOE.Add(69, "nur als Sonderausgabe lieferbar")
        dicMeldenummer_KOE.Add(70, "nur in Leinen / gebunden lieferbar")
        dicMeldenummer_KOE.Add(71, "nur noch kartoniert lieferbar")
        dicMeldenummer_KOE.Add(72, "Subskriptionspreis erloschen, nach Katalog neu bestellen")
        dicMeldenummer_KOE.Add(73, "Fortsetzungswerk")
        dicMeldenummer_KOE.Add(74, "Lieferung aus Fortsetzung")
        dicMeldenummer_KOE.Add(75, "Ergänzungslieferung ist zur Fortsetzung notiert")
        dicMeldenummer_KOE.Add(76, "nächste Ergänzungslieferung folgt unberechnet")
        dicMeldenummer_KOE.Add(78, "Bestellung z. Zt. nur über Presse-Grosso")
        dicMeldenummer_KOE.Add(79, "im Buchhandel nicht erhältlich")
        dicMeldenummer_KOE.Add(80, "fehlt, da der Verlag z. Zt. nicht liefern kann")
        dicMeldenummer_KOE.Add(81, "Lieferung kann nur gegen Schulstempel erfolgen, bitte beim Verlag bestellen")
        dicMeldenummer_KOE.Add(83, "Gewünschter Jahrgang vergriffen")
        dicMeldenummer_KOE.Add(84, "erscheint jetzt in einem anderen Verlag, nicht vormerkbar")
        dicMeldenummer_KOE.Add(85, "vor Weihnachten nicht mehr lieferbar")
        dicMeldenummer_KOE.Add(86, "Produkt für diese Saison vergriffen, nicht vorgemerkt")
        dicMeldenummer_KOE.Add(88, "Konditionsveränderung, führen wir nicht mehr")
        dicMeldenummer_KOE.Add(89, "Neuer Titel, noch nicht katalogisiert")
        dicMeldenummer_KOE.Add(91, "Kein Lagertitel - wird besorgt - Lieferung innerhalb 1 Woche")
        dicMeldenummer_KOE.Add(92, "Kein Lagertitel - wird besorgt - Lieferung innerhalb 3 Woche")
        ' The texts of 93, 96, 99 and 921 in this table name the same wholesaler as the Bratavan
        ' table. Whatever shows a KOE text for these codes shows that name too.
        dicMeldenummer_KOE.Add(93, "Beim Verlag bestellen, da Bratavan Titel nicht führt")
        dicMeldenummer_KOE.Add(94, "Wird nur ab Verlag geliefert, nicht vorgemerkt")
        dicMeldenummer_KOE.Add(95, "z.Zt. bei uns nicht vormerkbar, da Konditionsveränderung")
        dicMeldenummer_KOE.Add(96, "bei BRATAVAN nicht lieferbar wegen unzureichender Konditionen, bitte beim Verlag bestellen")
        dicMeldenummer_KOE.Add(97, "Print on Demand! Titel wird durch Kundenbestellung gedruckt. Lieferzeit beachten. Titel muss vorgemerkt werden!")
        dicMeldenummer_KOE.Add(98, "Prüfziffer ergab falsche Titelnummer, bitte neu bestellen")
        dicMeldenummer_KOE.Add(99, "Titel hat neue Bratavan-Nr.")
        ' For codes 101 to 112, the code minus 100 is the month passed to getYear, and the
        ' returned year is joined after a single space. Worked example: for an instance built in
        ' May, code 103 calls getYear(3). Since 5 > 3, it appends next year. If the instance is
        ' built in March, 3 > 3 is false, so it appends the current year.
        dicMeldenummer_KOE.Add(101, "Neuerscheinung / Neuauflage Januar " & getYear(1))
        dicMeldenummer_KOE.Add(102, "Neuerscheinung / Neuauflage Februar " & getYear(2))
        dicMeldenummer_KOE.Add(103, "Neuerscheinung / Neuauflage März " & getYear(3))
        ' The double blank before April, Mai and Juni is stored as written. The Bratavan copies of
        ' codes 104 to 106 have the same double blank, so both tables produce identical texts
        ' here.
        dicMeldenummer_KOE.Add(104, "Neuerscheinung / Neuauflage  April " & getYear(4))
        dicMeldenummer_KOE.Add(105, "Neuerscheinung / Neuauflage  Mai " & getYear(5))
        dicMeldenummer_KOE.Add(106, "Neuerscheinung / Neuauflage  Juni " & getYear(6))
        dicMeldenummer_KOE.Add(107, "Neuerscheinung / Neuauflage Juli " & getYear(7))
        dicMeldenummer_KOE.Add(108, "Neuerscheinung / Neuauflage August " & getYear(8))
        dicMeldenummer_KOE.Add(109, "Neuerscheinung / Neuauflage September " & getYear(9))
        dicMeldenummer_KOE.Add(110, "Neuerscheinung / Neuauflage Oktober " & getYear(10))
        dicMeldenummer_KOE.Add(111, "Neuerscheinung / Neuauflage November " & getYear(11))
        dicMeldenummer_KOE.Add(112, "Neuerscheinung / Neuauflage Dezember " & getYear(12))
        ' Codes 113 and 114 use getYearHalbjahr rather than getYear. For an instance built in
        ' September, 113 gets next year because 9 > 6. Code 114 gets the current year whatever the
        ' month.
        dicMeldenummer_KOE.Add(113, "Neuerscheinung / Neuauflage 1. Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_KOE.Add(114, "Neuerscheinung / Neuauflage 2. Halbjahr " & getYearHalbjahr(2))
        ' In this table, 115 and 116 have exactly the same text as 113 and 114. A caller who must
        ' tell these codes apart has to keep the code itself, because a text alone cannot be
        ' mapped back to one key.
        dicMeldenummer_KOE.Add(115, "Neuerscheinung / Neuauflage 1. Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_KOE.Add(116, "Neuerscheinung / Neuauflage 2. Halbjahr " & getYearHalbjahr(2))
        ' Code 122 ends the run of year-bearing texts. From 141 onward, only 301 to 316 append a
        ' year again.
        dicMeldenummer_KOE.Add(122, "interner Katalogverweis")

        ' Codes 141 to 144 are fixed texts. The "next year" in 143 and 144 is literal wording; no
        ' year number is computed for them.
        dicMeldenummer_KOE.Add(141, "Ergänzungslieferung ausverkauft, bitte beim Verlag bestellen")
        dicMeldenummer_KOE.Add(142, "Kalender bei uns ausverkauft, bitte beim Verlag bestellen")
        dicMeldenummer_KOE.Add(143, "Kalender erscheint für das nächste Jahr nicht")
        dicMeldenummer_KOE.Add(144, "Kalender für das nächste Jahr  vergriffen")
        dicMeldenummer_KOE.Add(262, "ISBN/Reihenkürzel nicht in Datenbank")
        ' For codes 301 to 312, the code minus 300 is the month passed to getYear. Example: 312
        ' calls getYear(12), and because Now.Month is never greater than 12, that text always ends
        ' in the current year. By contrast, 301 calls getYear(1) and gets next year in every month
        ' except January.
        dicMeldenummer_KOE.Add(301, "Nachdruck / Bindequote Januar " & getYear(1))
        dicMeldenummer_KOE.Add(302, "Nachdruck / Bindequote Februar " & getYear(2))
        dicMeldenummer_KOE.Add(303, "Nachdruck / Bindequote März " & getYear(3))
        dicMeldenummer_KOE.Add(304, "Nachdruck / Bindequote April " & getYear(4))
        dicMeldenummer_KOE.Add(305, "Nachdruck / Bindequote Mai " & getYear(5))
        dicMeldenummer_KOE.Add(306, "Nachdruck / Bindequote Juni " & getYear(6))
        dicMeldenummer_KOE.Add(307, "Nachdruck / Bindequote Juli " & getYear(7))
        dicMeldenummer_KOE.Add(308, "Nachdruck / Bindequote August " & getYear(8))
        dicMeldenummer_KOE.Add(309, "Nachdruck / Bindequote September " & getYear(9))
        dicMeldenummer_KOE.Add(310, "Nachdruck / Bindequote Oktober " & getYear(10))
        dicMeldenummer_KOE.Add(311, "Nachdruck / Bindequote November " & getYear(11))
        dicMeldenummer_KOE.Add(312, "Nachdruck / Bindequote Dezember " & getYear(12))
        ' Codes 313 to 316 take their year from getYearHalbjahr, with the same rule as 113 to 116.
        ' Odd codes ask for the first half, even codes for the second.
        dicMeldenummer_KOE.Add(313, "Nachdruck / Bindequote 1. Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_KOE.Add(314, "Nachdruck / Bindequote 2. Halbjahr " & getYearHalbjahr(2))
        ' Here 315 is written "1 .Halbjahr", which differs in spacing from 313 in this table. The
        ' Bratavan 315 has yet another spacing. Code 316 repeats 314's text, so these codes cannot
        ' be separated by text either.
        dicMeldenummer_KOE.Add(315, "Nachdruck / Bindequote 1 .Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_KOE.Add(316, "Nachdruck / Bindequote 2. Halbjahr " & getYearHalbjahr(2))
        dicMeldenummer_KOE.Add(317, "Termin NA/NE/ND  völlig unbestimmt")
        dicMeldenummer_KOE.Add(320, "Verlag z. Zt. in Auflösung")

        ' Codes 510, 511, 532 and 533 name a half-year but are fixed literals. No year is computed
        ' for them, unlike 113, 114 and 313 to 316.
        dicMeldenummer_KOE.Add(510, "NE/NA  war für 1. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(511, "NE/NA  war für 2. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(532, "Nachdruck/Bindequ. war für 1. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(533, "Nachdruck/Bindequ. war für 2. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        ' In codes 601 to 612, the code minus 600 matches the month named in the text. The text is
        ' still a fixed literal, and no getYear call is made.
        dicMeldenummer_KOE.Add(601, "NE/NA war für Jan. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(602, "NE/NA war für Feb. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(603, "NE/NA war für März angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(604, "NE/NA war für April angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(605, "NE/NA war für Mai angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(606, "NE/NA war für Juni angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(607, "NE/NA war für Juli angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(608, "NE/NA war für Aug. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(609, "NE/NA war für Sept. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(610, "NE/NA war für Okt. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(611, "NE/NA war für Nov. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_KOE.Add(612, "NE/NA war für Dez. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        ' The month codes in this block run 712, 722 … 792 in steps of ten for January to
        ' September, then 793, 794 and 795 for October to December. No single formula turns these
        ' codes into a month; the month appears only in the text.
        dicMeldenummer_KOE.Add(712, "Nachdruck/Bindequ. war für Januar angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(722, "Nachdruck/Bindequ. war für Feb. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(732, "Nachdruck/Bindequ. war für März angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(742, "Nachdruck/Bindequ. war für April angez.,Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(752, "Nachdruck/Bindequ. war für Mai angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(762, "Nachdruck/Bindequ. war für Juni angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(772, "Nachdruck/Bindequ. war für Juli angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(782, "Nachdruck/Bindequ. war für August angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(792, "Nachdruck/Bindequ. war für Sept. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(793, "Nachdruck/Bindequ. war für Okt. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(794, "Nachdruck/Bindequ. war für Nov. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(795, "Nachdruck/Bindequ. war für Dez. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_KOE.Add(798, "Sonderaktion; Bestellung wird ausgeführt")
        dicMeldenummer_KOE.Add(799, "folgt mit nächstem Bücherwagen, nicht neu bestellen")
        dicMeldenummer_KOE.Add(921, "ISBN/RK nicht in Bratavan-DB")
        dicMeldenummer_KOE.Add(931, "Artikel wird besorgt")
        ' Codes 932 and 936 store identical texts, and 953 matches the KNV text for 59. A lookup
        ' from text back to code, inside one table or across tables, is therefore not unique.
        dicMeldenummer_KOE.Add(932, "Vormerkung storniert")
        dicMeldenummer_KOE.Add(936, "Vormerkung storniert")
        dicMeldenummer_KOE.Add(950, "Best. storniert, fehlt beim Importeur")
        dicMeldenummer_KOE.Add(951, "Artikel beschädigt, bzw fehlte in Verlagslieferung, bitte ggf. neu bestellen")
        dicMeldenummer_KOE.Add(952, "Best.storniert, nicht von BOD geliefert, bitte bestellen Sie ggf.neu")
        dicMeldenummer_KOE.Add(953, "Bestellung storniert")
        ' Code 954 is the last code this table shares with Bratavan. Only 999 follows.
        dicMeldenummer_KOE.Add(954, "Best. storniert, fehlt beim Großhändler")
        ' 999 exists only in the KOE table, not in the Bratavan table.
        dicMeldenummer_KOE.Add(999, "Kunde unbekannt")

        ' All Umbreit texts are plain literals, so none of them depends on the construction date,
        ' unlike the KOE and Bratavan month codes.
        dicMeldenummer_Umbreit.Add(0, "Titel verfügbar")
        ' In this table, codes 1 to 3 state that the order is reserved, and 51 to 53 repeat the
        ' same periods without reservation. That is the same plus-50 pairing the KOE and Bratavan
        ' tables use.
        dicMeldenummer_Umbreit.Add(1, "Lieferbar innerhalb 14 Tagen, Bestellung ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(2, "Lieferbar innerhalb 6 Wochen, Bestellung ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(3, "Lieferbar innerhalb 6 Monaten, Bestellung ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(4, "Noch nicht erschienen, Bestellung ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(6, "Vergriffen, Termin der Neuauflage unbestimmt, Titel wird vor Erscheinen neu angeboten")
        dicMeldenummer_Umbreit.Add(7, "Vergriffen, keine Neuauflage, Bestellung abgelegt")
        dicMeldenummer_Umbreit.Add(8, "Nur fest lieferbar, bitte neu bestellen")
        dicMeldenummer_Umbreit.Add(9, "Bestellung unklar, bitte mit neuen Angaben neu bestellen")
        dicMeldenummer_Umbreit.Add(10, "Vorübergehend nicht lieferbar, Bestellung ist nicht vorgermerkt")
        ' Codes 11 to 13 reuse the delivery periods of 1 to 3 for fixed purchase ("Festbezug"), so
        ' the same period appears under three different Umbreit codes.
        dicMeldenummer_Umbreit.Add(11, "Festbezug innerhalb 14 Tagen, bitte vormerken")
        dicMeldenummer_Umbreit.Add(12, "Festbezug innerhalb 6 Wochen, bitte vormerken")
        dicMeldenummer_Umbreit.Add(13, "Festbezug innerhalb 6 Monaten, bitte vormerken")
        dicMeldenummer_Umbreit.Add(15, "Fehlt kurzfristig am Lager. Bestellung ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(17, "Führen wir nicht bzw. nicht mehr")
        dicMeldenummer_Umbreit.Add(18, "Besorgungstitel, Festbezug")
        dicMeldenummer_Umbreit.Add(19, "Ladenpreis aufgehoben, führen wir nicht mehr")
        dicMeldenummer_Umbreit.Add(20, "Noch nicht erschienen, Bestellung ist nicht vorgemerkt")
        dicMeldenummer_Umbreit.Add(21, "Neuaufnahme, folgt in Kürze, Bestellung ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(22, "Terminauftrag ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(23, "Neuaufnahme noch nicht am Lager, Bestellung ist nicht vorgermerkt")
        dicMeldenummer_Umbreit.Add(24, "Erscheint nicht laut Verlag")
        dicMeldenummer_Umbreit.Add(25, "Titel neu aufgenommen. Noch nicht am Lager, Best. ist vorgermerkt")
        dicMeldenummer_Umbreit.Add(26, "Titel wird nicht mehr am Lager geführt, wird nicht besorgt")
        dicMeldenummer_Umbreit.Add(29, "Nicht im Katalog enthalten")
        dicMeldenummer_Umbreit.Add(34, "Erscheinen ungewiß, Bestellung wird vorgemerkt")
        dicMeldenummer_Umbreit.Add(35, "Erscheinen ungewiß, Bestellung wird nicht vorgemerkt")
        dicMeldenummer_Umbreit.Add(41, "Bei uns ausverkauft, bitte beim Verlag bestellen")
        dicMeldenummer_Umbreit.Add(46, "Nur in anderer Form lieferbar, bitte Rücksprache")
        dicMeldenummer_Umbreit.Add(50, "Bitte Verlags-Bestell-Nr. angeben")
        dicMeldenummer_Umbreit.Add(51, "Lieferbar innerhalb 14 Tagen, Bestellung wird nicht vorgemerkt")
        dicMeldenummer_Umbreit.Add(52, "Lieferbar innerhalb 6 Wochen, Bestellung wird nich vorgemerkt")
        dicMeldenummer_Umbreit.Add(53, "Lieferbar innerhalb 6 Monaten, Bestellung wird nicht vorgemerkt")
        dicMeldenummer_Umbreit.Add(58, "Folgt direkt ab Verlag")
        ' The trailing "..." is stored literally. This class attaches no further information to
        ' code 59.
        dicMeldenummer_Umbreit.Add(59, "Bitte beachten Sie folgende Information: ...")
        dicMeldenummer_Umbreit.Add(60, "Wegen Indizierung nicht lieferbar")
        dicMeldenummer_Umbreit.Add(62, "Titel infolge rechtlicher Auseinandersetzungen zur Zeit nicht lieferbar, Bestellung ist vorgemerkt")
        dicMeldenummer_Umbreit.Add(63, "Titel infolge rechtlicher Auseinandersetzungen zur Zeit nicht lieferbar, Bestellung ist nicht vorgemerkt")
        dicMeldenummer_Umbreit.Add(64, "Titel wegen neuer Konditionsverhandlungen mit dem Verlag zur Zeit nicht lieferbar, Bestellung ist nicht vorgemerkt")
        dicMeldenummer_Umbreit.Add(70, "Pflichtfortsetzung, bitte schriftlich bestellen")
        dicMeldenummer_Umbreit.Add(71, "Fortsetzung notiert, Lieferung folgt")
        dicMeldenummer_Umbreit.Add(78, "Bestellung bei Ihrem Presse-Grossisten")
        dicMeldenummer_Umbreit.Add(79, "Im Buchhandel nicht erhältlich")
        dicMeldenummer_Umbreit.Add(83, "Gewünschter Jahrgang vergriffen, Bestellung abgelegt")
        dicMeldenummer_Umbreit.Add(85, "Vor Weihnachten nicht mehr lieferbar, ggf. neu bestellen")
        dicMeldenummer_Umbreit.Add(91, "Besorgungstitel, lieferbar innerhalb 1 Woche")
        dicMeldenummer_Umbreit.Add(93, "Besorgungstitel, Festbezug, lieferbar innerhalb 1 Woche")
        dicMeldenummer_Umbreit.Add(96, "Nicht lieferbar wegen unzureichender Konditionen des Verlages, bitte bestellen Sie beim Verlag")
        dicMeldenummer_Umbreit.Add(98, "E-Book. Titel nur per Download lieferbar")
        ' In this table 99 cancels the position, while in the KOE and Bratavan tables 99 reports a
        ' new article number. It is one more case where one number must be read against the table
        ' of the sender.
        dicMeldenummer_Umbreit.Add(99, "Position storniert")


        ' Bratavan table. It mirrors KOE except that it lacks 999, and the texts of 115, 116 and 315
        ' differ in spacing.
        dicMeldenummer_Bratavan.Add(0, "Titel führen wir nicht")
        dicMeldenummer_Bratavan.Add(1, "lieferbar innerhalb 14 Tagen")
        dicMeldenummer_Bratavan.Add(2, "lieferbar innerhalb 6 Wochen ")
        dicMeldenummer_Bratavan.Add(3, "lieferbar innerhalb 6 Monaten")
        dicMeldenummer_Bratavan.Add(4, "NE - noch nicht erschienen")
        dicMeldenummer_Bratavan.Add(5, "NE-Erscheinen noch unbestimmt, nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(6, "vergriffen, Termin Neuauflage unbestimmt, nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(7, "vergriffen, keine Neuauflage, nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(9, "Bestellung unklar, bitte mit neuen Angaben neu bestellen ")
        dicMeldenummer_Bratavan.Add(10, "vorübergehend nicht lieferbar")
        dicMeldenummer_Bratavan.Add(11, "erscheint laut Verlag in neuer Auflage")
        dicMeldenummer_Bratavan.Add(12, "Nachdruck folgt")
        dicMeldenummer_Bratavan.Add(13, "Teillieferung, Rest folgt mit nächster Lieferung")
        dicMeldenummer_Bratavan.Add(15, "fehlt kurzfristig am Lager ")
        dicMeldenummer_Bratavan.Add(16, "führen/ besorgen wir nicht mehr, da nur noch als Packeinheit lieferbar")
        dicMeldenummer_Bratavan.Add(17, "Titel führen wir nicht bzw. nicht mehr,  bitte beim Verlag nachfragen")
        dicMeldenummer_Bratavan.Add(18, "Besorgungstitel")
        dicMeldenummer_Bratavan.Add(19, "Ladenpreis aufgehoben, führen wir nicht mehr")
        dicMeldenummer_Bratavan.Add(20, "Noch nicht erschienen.Termin völlig unbestimmt. Bestell.nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(21, "noch nicht erschienen. Erscheint lt. Verlag ...")
        dicMeldenummer_Bratavan.Add(22, "Beim Verlag vorübergehend nicht lieferbar")
        dicMeldenummer_Bratavan.Add(24, "Titel erscheint nicht laut Verlag")
        dicMeldenummer_Bratavan.Add(25, "Titel neu aufgenommen, noch nicht am Lager")
        dicMeldenummer_Bratavan.Add(26, "Wird nicht besorgt (Mindestabnahme, Verpackungseinheit, Ausland)")
        dicMeldenummer_Bratavan.Add(27, "Alte Vormerker gelöscht")
        dicMeldenummer_Bratavan.Add(28, "Bestellung ungenau. Bitte mit Titelnummer neu bestellen")
        dicMeldenummer_Bratavan.Add(29, "ISBN bzw. Reihen/Bandnummer nicht zu ermitteln")
        dicMeldenummer_Bratavan.Add(32, "Titel vom Verlag nicht angekündigt")
        dicMeldenummer_Bratavan.Add(33, "Titel nicht mehr im Verlagsprogramm")
        dicMeldenummer_Bratavan.Add(34, "Neuerscheinung / Erscheinen ungewiá")
        dicMeldenummer_Bratavan.Add(35, "Neuerscheinung, Erscheinen ungewiá, nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(37, "nicht mehr als Buch, nur noch im E - Format")
        dicMeldenummer_Bratavan.Add(38, "nicht mehr einzeln, nur noch als Kassette lieferbar")
        dicMeldenummer_Bratavan.Add(39, "bei uns nicht mehr einzeln, bitte komplett bestellen")
        dicMeldenummer_Bratavan.Add(40, "bei uns nicht  bzw. nicht mehr komplett, bitte Einzelbände bestellen")
        dicMeldenummer_Bratavan.Add(41, "bei uns ausverkauft, bitte beim Verlag bestellen ")
        dicMeldenummer_Bratavan.Add(42, "Vergriffen, Neuauflage/Nachdruck unbestimmt")
        dicMeldenummer_Bratavan.Add(43, "Vergriffen-NA /ND unbestimmt - Best. wird nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(44, "Vergriffen - Erscheinungstermin NA unbestimmt")
        dicMeldenummer_Bratavan.Add(45, "vergriffen- Termin NA/ND unbestimmt, nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(46, "Neuauflage erscheint in einigen Wochen/einigen Monaten")
        dicMeldenummer_Bratavan.Add(48, "Verlag erloschen bzw. in Konkurs/Liquidation")
        dicMeldenummer_Bratavan.Add(51, "lieferbar innerhalb 14 Tagen - Best. wird nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(52, "lieferbar innerhalb 6 Wochen - Best. wird nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(53, "lieferbar innerhalb 6 Monaten - Best. wird nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(54, "nicht beim angegebenen Verlag zu erhalten ")
        dicMeldenummer_Bratavan.Add(55, "in einem ausländischen Verlag erschienen, führen wir nicht ")
        dicMeldenummer_Bratavan.Add(59, "Achtung Information:Titel mit Embargo belegt/EVT:8.11.2003")
        dicMeldenummer_Bratavan.Add(60, "indiziert, führen wir nicht ")
        dicMeldenummer_Bratavan.Add(61, "Titel infolge rechtlicher Auseinandersetzung z. Zt. nicht lieferbar ")
        dicMeldenummer_Bratavan.Add(62, "Titel infolge rechtlicher Auseinandersetzung nicht vormerkbar")
        dicMeldenummer_Bratavan.Add(65, "Verlag hat wegen Inventur/Betriebsferien geschlossen")
        dicMeldenummer_Bratavan.Add(66, "Verlag hat wegen Inventur/Betriebsferien geschlossen - Best. nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(67, "nicht als Einzelexemplar - bitte neu bestellen")
        dicMeldenummer_Bratavan.Add(68, "nur als TB lieferbar")
        dicMeldenummer_Bratavan.Add(69, "nur als Sonderausgabe lieferbar")
        dicMeldenummer_Bratavan.Add(70, "nur in Leinen / gebunden lieferbar")
        dicMeldenummer_Bratavan.Add(71, "nur noch kartoniert lieferbar")
        dicMeldenummer_Bratavan.Add(72, "Subskriptionspreis erloschen, nach Katalog neu bestellen")
        dicMeldenummer_Bratavan.Add(73, "Fortsetzungswerk")
        dicMeldenummer_Bratavan.Add(74, "Lieferung aus Fortsetzung")
        dicMeldenummer_Bratavan.Add(75, "Ergänzungslieferung ist zur Fortsetzung notiert")
        dicMeldenummer_Bratavan.Add(76, "nächste Ergänzungslieferung folgt unberechnet")
        dicMeldenummer_Bratavan.Add(78, "Bestellung z. Zt. nur über Presse-Grosso")
        dicMeldenummer_Bratavan.Add(79, "im Buchhandel nicht erhältlich")
        dicMeldenummer_Bratavan.Add(80, "fehlt, da der Verlag z. Zt. nicht liefern kann")
        dicMeldenummer_Bratavan.Add(81, "Lieferung kann nur gegen Schulstempel erfolgen, bitte beim Verlag bestellen")
        dicMeldenummer_Bratavan.Add(83, "Gewünschter Jahrgang vergriffen")
        dicMeldenummer_Bratavan.Add(84, "erscheint jetzt in einem anderen Verlag, nicht vormerkbar")
        dicMeldenummer_Bratavan.Add(85, "vor Weihnachten nicht mehr lieferbar")
        dicMeldenummer_Bratavan.Add(86, "Produkt für diese Saison vergriffen, nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(88, "Konditionsveränderung, führen wir nicht mehr")
        dicMeldenummer_Bratavan.Add(89, "Neuer Titel, noch nicht katalogisiert")
        dicMeldenummer_Bratavan.Add(91, "Kein Lagertitel - wird besorgt - Lieferung innerhalb 1 Woche")
        dicMeldenummer_Bratavan.Add(92, "Kein Lagertitel - wird besorgt - Lieferung innerhalb 3 Woche")
        dicMeldenummer_Bratavan.Add(93, "Beim Verlag bestellen, da Bratavan Titel nicht führt")
        dicMeldenummer_Bratavan.Add(94, "Wird nur ab Verlag geliefert, nicht vorgemerkt")
        dicMeldenummer_Bratavan.Add(95, "z.Zt. bei uns nicht vormerkbar, da Konditionsveränderung")
        dicMeldenummer_Bratavan.Add(96, "bei BRATAVAN nicht lieferbar wegen unzureichender Konditionen, bitte beim Verlag bestellen")
        dicMeldenummer_Bratavan.Add(97, "Print on Demand! Titel wird durch Kundenbestellung gedruckt. Lieferzeit beachten. Titel muss vorgemerkt werden!")
        dicMeldenummer_Bratavan.Add(98, "Prüfziffer ergab falsche Titelnummer, bitte neu bestellen")
        dicMeldenummer_Bratavan.Add(99, "Titel hat neue Bratavan-Nr.")
        ' As in the KOE block, 101 to 112 call getYear with the code minus 100. The clock is read
        ' again for each call here, separately from the KOE calls above.
        dicMeldenummer_Bratavan.Add(101, "Neuerscheinung / Neuauflage Januar " & getYear(1))
        dicMeldenummer_Bratavan.Add(102, "Neuerscheinung / Neuauflage Februar " & getYear(2))
        dicMeldenummer_Bratavan.Add(103, "Neuerscheinung / Neuauflage März " & getYear(3))
        dicMeldenummer_Bratavan.Add(104, "Neuerscheinung / Neuauflage  April " & getYear(4))
        dicMeldenummer_Bratavan.Add(105, "Neuerscheinung / Neuauflage  Mai " & getYear(5))
        dicMeldenummer_Bratavan.Add(106, "Neuerscheinung / Neuauflage  Juni " & getYear(6))
        dicMeldenummer_Bratavan.Add(107, "Neuerscheinung / Neuauflage Juli " & getYear(7))
        dicMeldenummer_Bratavan.Add(108, "Neuerscheinung / Neuauflage August " & getYear(8))
        dicMeldenummer_Bratavan.Add(109, "Neuerscheinung / Neuauflage September " & getYear(9))
        dicMeldenummer_Bratavan.Add(110, "Neuerscheinung / Neuauflage Oktober " & getYear(10))
        dicMeldenummer_Bratavan.Add(111, "Neuerscheinung / Neuauflage November " & getYear(11))
        dicMeldenummer_Bratavan.Add(112, "Neuerscheinung / Neuauflage Dezember " & getYear(12))
        dicMeldenummer_Bratavan.Add(113, "Neuerscheinung / Neuauflage 1. Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_Bratavan.Add(114, "Neuerscheinung / Neuauflage 2. Halbjahr " & getYearHalbjahr(2))
        dicMeldenummer_Bratavan.Add(115, "Neuerscheinung / Neuauflage 1.Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_Bratavan.Add(116, "Neuerscheinung / Neuauflage 2.Halbjahr " & getYearHalbjahr(2))
        dicMeldenummer_Bratavan.Add(122, "interner Katalogverweis")

        dicMeldenummer_Bratavan.Add(141, "Ergänzungslieferung ausverkauft, bitte beim Verlag bestellen")
        dicMeldenummer_Bratavan.Add(142, "Kalender bei uns ausverkauft, bitte beim Verlag bestellen")
        dicMeldenummer_Bratavan.Add(143, "Kalender erscheint für das nächste Jahr nicht")
        dicMeldenummer_Bratavan.Add(144, "Kalender für das nächste Jahr  vergriffen")
        dicMeldenummer_Bratavan.Add(262, "ISBN/Reihenkürzel nicht in Datenbank")
        dicMeldenummer_Bratavan.Add(301, "Nachdruck / Bindequote Januar " & getYear(1))
        dicMeldenummer_Bratavan.Add(302, "Nachdruck / Bindequote Februar " & getYear(2))
        dicMeldenummer_Bratavan.Add(303, "Nachdruck / Bindequote März " & getYear(3))
        dicMeldenummer_Bratavan.Add(304, "Nachdruck / Bindequote April " & getYear(4))
        dicMeldenummer_Bratavan.Add(305, "Nachdruck / Bindequote Mai " & getYear(5))
        dicMeldenummer_Bratavan.Add(306, "Nachdruck / Bindequote Juni " & getYear(6))
        dicMeldenummer_Bratavan.Add(307, "Nachdruck / Bindequote Juli " & getYear(7))
        dicMeldenummer_Bratavan.Add(308, "Nachdruck / Bindequote August " & getYear(8))
        dicMeldenummer_Bratavan.Add(309, "Nachdruck / Bindequote September " & getYear(9))
        dicMeldenummer_Bratavan.Add(310, "Nachdruck / Bindequote Oktober " & getYear(10))
        dicMeldenummer_Bratavan.Add(311, "Nachdruck / Bindequote November " & getYear(11))
        dicMeldenummer_Bratavan.Add(312, "Nachdruck / Bindequote Dezember " & getYear(12))
        dicMeldenummer_Bratavan.Add(313, "Nachdruck / Bindequote 1. Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_Bratavan.Add(314, "Nachdruck / Bindequote 2. Halbjahr " & getYearHalbjahr(2))
        dicMeldenummer_Bratavan.Add(315, "Nachdruck / Bindequote 1.Halbjahr " & getYearHalbjahr(1))
        dicMeldenummer_Bratavan.Add(316, "Nachdruck / Bindequote 2. Halbjahr " & getYearHalbjahr(2))
        dicMeldenummer_Bratavan.Add(317, "Termin NA/NE/ND  völlig unbestimmt")
        dicMeldenummer_Bratavan.Add(320, "Verlag z. Zt. in Auflösung")

        ' These fixed texts for 510 to 795 have no computed year. They match the KOE texts
        ' character for character.
        dicMeldenummer_Bratavan.Add(510, "NE/NA  war für 1. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(511, "NE/NA  war für 2. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(532, "Nachdruck/Bindequ. war für 1. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(533, "Nachdruck/Bindequ. war für 2. Halbjahr angez., Vlg. lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(601, "NE/NA war für Jan. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(602, "NE/NA war für Feb. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(603, "NE/NA war für März angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(604, "NE/NA war für April angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(605, "NE/NA war für Mai angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(606, "NE/NA war für Juni angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(607, "NE/NA war für Juli angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(608, "NE/NA war für Aug. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(609, "NE/NA war für Sept. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(610, "NE/NA war für Okt. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(611, "NE/NA war für Nov. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(612, "NE/NA war für Dez. angezeigt, Verlag lieferte nicht, wir haben reklamiert")
        dicMeldenummer_Bratavan.Add(712, "Nachdruck/Bindequ. war für Januar angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(722, "Nachdruck/Bindequ. war für Feb. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(732, "Nachdruck/Bindequ. war für März angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(742, "Nachdruck/Bindequ. war für April angez.,Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(752, "Nachdruck/Bindequ. war für Mai angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(762, "Nachdruck/Bindequ. war für Juni angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(772, "Nachdruck/Bindequ. war für Juli angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(782, "Nachdruck/Bindequ. war für August angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(792, "Nachdruck/Bindequ. war für Sept. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(793, "Nachdruck/Bindequ. war für Okt. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(794, "Nachdruck/Bindequ. war für Nov. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(795, "Nachdruck/Bindequ. war für Dez. angez., Vlg. lieferte nicht, wurde rekl.")
        dicMeldenummer_Bratavan.Add(798, "Sonderaktion; Bestellung wird ausgeführt")
        dicMeldenummer_Bratavan.Add(799, "folgt mit nächstem Bücherwagen, nicht neu bestellen")
        dicMeldenummer_Bratavan.Add(921, "ISBN/RK nicht in Bratavan-DB")
        dicMeldenummer_Bratavan.Add(931, "Artikel wird besorgt")
        dicMeldenummer_Bratavan.Add(932, "Vormerkung storniert")
        dicMeldenummer_Bratavan.Add(936, "Vormerkung storniert")
        dicMeldenummer_Bratavan.Add(950, "Best. storniert, fehlt beim Importeur")
        dicMeldenummer_Bratavan.Add(951, "Artikel beschädigt, bzw fehlte in Verlagslieferung, bitte ggf. neu bestellen")
        dicMeldenummer_Bratavan.Add(952, "Best.storniert, nicht von BOD geliefert, bitte bestellen Sie ggf.neu")
        dicMeldenummer_Bratavan.Add(953, "Bestellung storniert")
        ' The table ends at 954. A lookup of 999 in this table finds nothing, whereas the KOE
        ' table returns a text for it.
        dicMeldenummer_Bratavan.Add(954, "Best. storniert, fehlt beim Großhändler")
    End Sub


#Region "Properties"

    ''' <summary>
    ''' Returns the dictionary held in the field, not a copy, because Dictionary is a reference
    ''' type. ReadOnly stops only reassignment of the property, not changes to its content. Add,
    ''' Remove or an indexer write by one caller changes what every later reader of this instance
    ''' sees. Reading a missing code with the indexer throws KeyNotFoundException, while TryGetValue
    ''' returns False instead.
    ''' </summary>
    Public ReadOnly Property Bratavan() As Dictionary(Of Integer, String)
        Get
            Return dicMeldenummer_Bratavan
        End Get
    End Property

    ''' <summary>
    ''' Same behaviour as the other properties: the live KNV dictionary is returned. Codes below 7
    ''' are not in it, so a missing-key check matters most with this table.
    ''' </summary>
    Public ReadOnly Property KNV() As Dictionary(Of Integer, String)
        Get
            Return dicMeldenummer_KNV
        End Get
    End Property

    ''' <summary>
    ''' Returns the live Umbreit table; its codes do not match the Bratavan/KOE meanings even where the
    ''' numbers are the same.
    ''' </summary>
    Public ReadOnly Property Umbreit() As Dictionary(Of Integer, String)
        Get
            Return dicMeldenummer_Umbreit
        End Get
    End Property

    ''' <summary>
    ''' Returns the live KOE dictionary. It is the only table that answers code 999, and its
    ''' year-bearing texts are fixed at construction time.
    ''' </summary>
    Public ReadOnly Property KOE() As Dictionary(Of Integer, String)
        Get
            Return dicMeldenummer_KOE
        End Get
    End Property

    ''' <summary>
    ''' Returns the live two-entry Buchfreund dictionary. Any code other than 2 or 3 is absent, so
    ''' an indexer read of any other code throws.
    ''' </summary>
    Public ReadOnly Property Buchfreund() As Dictionary(Of Integer, String)
        Get
            Return dicMeldenummer_Buchfreund
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Returns the year that belongs to a target month: next year if that month is already past,
    ''' otherwise this year. It reads Now, the local clock, on each call. Worked example in October:
    ''' getYear(4) gives next year because 10 &gt; 4, and getYear(11) gives the current year. Values
    ''' outside 1 to 12 follow the same comparison. Zero or less always gives next year, since
    ''' Now.Month is at least 1. Twelve or more always gives the current year.
    ''' </summary>
    Private Function getYear(ByVal ZielMonat As Integer) As String

        ' The comparison is strict, so in the target month itself the current year is returned. In
        ' June, for example, getYear(6) yields this year and getYear(5) next year.
        If Now.Month > ZielMonat Then
            ' Now.Year + 1 is computed as an Integer and only then turned into text. The result is
            ' a plain digit string with no formatting.
            Return (Now.Year + 1).ToString
        Else
            Return (Now.Year).ToString
        End If
    End Function

    ''' <summary>
    ''' Returns the year for a half-year. Only the value 1 is tested. Any other value, not just 2,
    ''' goes to the Else branch and gives the current year without checking the month. Worked
    ''' example in August: getYearHalbjahr(1) gives next year because 8 &gt; 6, and
    ''' getYearHalbjahr(2) gives the current year. In April both give the current year.
    ''' </summary>
    Private Function getYearHalbjahr(ByVal Zielhalbjahr As Integer) As String

        If Zielhalbjahr = 1 Then
            ' The first half counts as past once the month is 7 or later. So July to December
            ' yields next year, and January to June the current year.
            If Now.Month > 6 Then
                Return (Now.Year + 1).ToString
            Else
                Return (Now.Year).ToString
            End If
        Else
            ' The second half is answered with the current year in every month. Even in December,
            ' codes 114, 116, 314 and 316 get this year's number.
            Return (Now.Year).ToString
        End If
    End Function
End Class
