' Contract to add file links by name, remove one by its entity, and build image file names.
Imports Quatero.Basis.DateiverwaltungOptions
Public Interface IPositionDateilinkverarbeitung

	Sub AddDateilink(ByVal Dateiname As String)
	Sub RemoveDateilink(ByVal DateilinkEntity As Object)
	Function CreateImageFilename() As String


End Interface
