''' <summary>
''' Five named choices, numbered 0 to 4 implicitly in declaration order.
''' </summary>
Public Enum TerminAnzeigeTextOption
	Kunde
	VorgangNr
	AbANummer
	Beschreibung
	BeschreibungUndTerminart
End Enum
