Public Enum HauptRegister
       Debitoren = 0
       Kreditoren = 1
       Schriftverkehr = 2
   End Enum

''' <summary>
''' Members number up from 0 in order, so inserting one shifts every later value.
''' </summary>
Public Enum DebitorRegister
	Rechnungen = 0
	Mahnungen
	Angebote
	Gutschriften
	Lieferscheine
	Auftragsbestätigungen
	Blankett
	Materialbedarfslisten
	Kundendienstberichte
	Arbeitsaufträge
End Enum

Public Enum KreditorRegister
	Bestellungen = 0
	Rechnungen
	Lieferscheine
	Gutschriften
	Mahnungen
End Enum

''' <summary>
''' A project order's document status as the column Auftrag.Status holds it (the steps of ten of
''' TypAuftragStatus): 10 order form, 20 offer, 30 material list, 40 order confirmation, 50 delivery
''' note, 60 progress invoice, 70 final invoice, 80 credit note.
''' </summary>
Public Enum DebitorbelegePositionStatus
	Auftrag = 10
	Angebot = 20
	Bauleitung = 30
	Auftragsbestätigung = 40
	Lieferung = 50
	AbschlagsRechnung = 60
	Rechnung = 70
	Gutschrift = 80
End Enum

''' <summary>
''' The kind of a small order as the column KleinteilKopf.Art holds it (0 offer, 1 and 3 invoices,
''' 2 delivery note, 4 credit note, 5 work order, 6 maintenance order, 7 maintenance invoice,
''' 8 order).
''' </summary>
Public Enum KleinteilArt
	Angebot = 0
	AngebotonLieferschein = 1
	AufLieferscheinMotag = 2
	AufLieferscheinOhneMotag = 3
	Gutschrift = 4
	Leistungserfassung = 5
	Wartungsauftrag = 6
	Leistungsrechnung = 7
	Regiescheine = 8
End Enum
