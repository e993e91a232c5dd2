''' <summary>
''' tpAnsichtArt numbers its five members 0 to 4 implicitly, while tpDruckListe starts explicitly at
''' 1, so 0 has no named member there.
''' </summary>
Public Enum tpAnsichtArt
	Tagesansicht
	Wochenansicht
	Suche
	Drucken
	Monatsansicht
End Enum

Public Enum tpDruckListe
	Einsatzliste = 1
	Terminbesätigung = 2
End Enum
