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
