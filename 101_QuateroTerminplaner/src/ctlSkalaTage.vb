''' <summary>
''' Both enums give their members the same explicit values 5, 6 and 7, so one integer converts to
''' the matching member of either type.
''' </summary>
Public Enum ctlMonatSkalaTage
	MontagBisFreitrag = 5
	MontagBisSamstag = 6
	MontagBisSonntrag = 7
End Enum

Public Enum ctlWochenSkalaTage
	MontagBisFreitrag = 5
	MontagBisSamstag = 6
	MontagBisSonntrag = 7
End Enum
