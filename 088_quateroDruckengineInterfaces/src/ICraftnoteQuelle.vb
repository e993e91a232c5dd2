''' <summary>
''' Read-only order source giving number, description, target directory and whether its data exists.
''' </summary>
Public Interface ICraftnoteQuelle
    ReadOnly Property AuftragNr As String
    ReadOnly Property Beschreibung As String
    ReadOnly Property Zielverzeichnis As String
    ReadOnly Property CraftDatenVorhanden As Boolean
End Interface
