''' <summary>
''' Picks what SaveWindow stores; SaveNone matches no case there and stores nothing.
''' </summary>
Public Enum UtilFormWindowSaveOption As Integer

	SaveWindowPositionAndWindowSize
	SaveWindowPosition
	SaveWindowSize
	SaveNone
End Enum
