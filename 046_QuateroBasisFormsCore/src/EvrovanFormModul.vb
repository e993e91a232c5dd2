''' <summary>
''' Members after Allgemein get the implicit values 1 to 11 in declaration order; inserting or
''' reordering members renumbers every later entry and changes any stored or compared number.
''' </summary>
Public Enum EvrovanFormModul As Integer
	''' <summary>Kann nicht eindeutig zugeordnet werden oder ist nicht relevant!</summary>
	Allgemein = 0

	''' <summary> Registerkarte Adressenübersicht, Stammdaten</summary>
	Adressen

	''' <summary> Grundmodul Artikel</summary>
	Artikel

	''' <summary> Terminplanung, Terminplanung für Mitarbeiter</summary>
	Terminplaner

	''' <summary> Vorgänge, Aufträge, ToDo's, Anrufliste, Zeiterfassung, ... (siehe auch Register zusätzliche Felder...)</summary>
	Debitoren

	''' <summary> Bestellungen, Anlagenverwaltung, ... (siehe auch Register zusätzliche Felder...)</summary>
	Kreditoren

	''' <summary> Mailserver Einstellungen , Kontoverbindung für Mailabruf, Mailkonto</summary>
	Kontoueberwachung

	''' <summary> Progamm Voreinstellungen, speicherlaufwerk, Outlook Import, ... zusätzliche Felder, ...</summary>
	Vorgaben

	''' <summary> Textverarbeitung: RTF-Editor -> weiter auch WordOutput</summary>
	Textverarbeitung

	''' <summary> Mareon Programm, Mareon Listen, stapelmailumleiten</summary>
	Mareon

	''' <summary> Kundendienst Stammdaten, Vorgänge, Vorlagen, kommt rein</summary>
	Kundendienst

	''' <summary> Kundeninfosystem, ...</summary>
	KundenInfoSystem

End Enum
