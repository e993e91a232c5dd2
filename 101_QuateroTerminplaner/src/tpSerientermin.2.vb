''' <summary>
''' Three enums, all numbered implicitly from 0: tpSerienterminEndeArt and tpSerienterminTagTyp have
''' two members each, tpSerienterminTyp has four.
''' </summary>
Public Enum tpSerienterminEndeArt
	EndetNach
	EndetAm
End Enum

Public Enum tpSerienterminTagTyp
	AlleXTage
	JedenArbeitstag
End Enum

Public Enum tpSerienterminTyp
	Tag
	Woche
	Monat
	Jahr
End Enum
