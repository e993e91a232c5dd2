''' <summary>
''' Thousands mark the area and lower digits the topic, e.g. 2000 Adressen with 2010 to 2300 below
''' it. Values are explicit, so members may be reordered but numbers must stay. Names shared with
''' EvrovanFormModul, such as Debitoren, carry unrelated numbers there.
''' </summary>
Public Enum EvrovanHilfeKontextIDs As Integer

	'Allgemein
	Start = 1000

	'Adressen
	Adressen = 2000
	AdressenGrunddaten = 2010
	AdressenAdresseAnlegen = 2020
	AdressenMenüRechteMaustaste = 2030
	AdressenAdresseFinden = 2040
	AdressenKontoVorgaben = 2100
	AdressenKontakt = 2110
	AdressenNotizen = 2120
	AdressenSelektion = 2130
	AdressenStatistik = 2140
	AdressenInteressen = 2150
	AdressenHyperlinks = 2160
	AdressenDokumente = 2170
	AdressenStapelverarbeitung = 2200
	AdressenEinstellungen = 2300

	''' <summary>
	''' Sits inside the Adressen range at 2400.
	''' </summary>
	KIS = 2400

	'Rekla (Kundendienst)
	Kundendienst = 3000 'Kundeneinzelansicht, linke Seite, da Umgreifend für alles
	KundendienstAdresse = 3110
	KundendienstAnlage = 3120
	KundendienstFälligkeiten = 3130
	KundendienstMesswerte = 3140
	KundendienstVertrag = 3150
	KundendienstPositionen = 3160
	KundendienstHyperlinks = 3170
	KundendienstChecklisten = 3180

	KundendienstExtrasEingrenzung = 3500

	''' <summary>
	''' Tool management uses the 3800 block within the Kundendienst thousand.
	''' </summary>
	Werkzeugverwaltung = 3800
	WerVerKonfiguration = 3810
	WerVerWerkzeug = 3820
	WerVerFuhrpark = 3830
	WerVerStapelverarbeitung = 3840
	WerVerAusRueckgabe = 3850

	'Artikel
	Artikel = 4000

	Datanorm = 4500


	'Regieauftrag
	Regieauftrag = 5000
	RegieauftragGrunddaten = 5100 'Kopfdaten
	RegieauftragPositionen = 5200
	RegieauftragÜbersicht = 5300
	RegieauftragBearbeiten = 5400
	RegieauftragDrucken = 5500
	RegieauftragOptionen = 5600

	'Projektauftrag
	Projektauftrag = 6000
	ProjektauftragGrunddaten = 6100 'Kopfdaten
	ProjektauftragPositionen = 6200
	ProjektauftragKalkulation = 6300
	ProjektauftragAufmass = 6400
	ProjektauftragDrucken = 6500

	'Spezial
	BaustellenUeberwachung = 7000

	Preisspiegel = 7100

	Bestellwesen = 7200

	Lagerverwaltung = 7400

	Kasse = 7500

	'Zeiterfassung
	Zeiterfassung = 8000
	ZeitErfEinstellungen = 8010
	ZeitErfBuchungen = 8020
	ZeitErfMobileZeiten = 8030 'vorerst nicht verwendet
	ZeitErfEvrovanCloud = 8040 'vorerst nicht verwendet
	ZeitErfZeitenExport = 8050
	ZeitErfZeitenImport = 8060
	ZeitErfSollIst = 8070
	ZeitErfMonatsabschluss = 8080
	ZeitErfListenDrucken = 8090

	Debitoren = 9100

	Kreditoren = 9200

	Kontoueberwachung = 9300

	Vorgabewerte = 9500

	Terminplaner = 9600

	Mareon = 9700

	DocboxArchivierung = 9800
End Enum
