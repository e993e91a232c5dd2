''' <summary>
''' Three states numbered 0 to 2 implicitly, so an unassigned variable of this type holds Anlegen.
''' </summary>
Public Enum tpTerminDetailsStatus
	Anlegen
	Bearbeiten
	Kopieren
End Enum
