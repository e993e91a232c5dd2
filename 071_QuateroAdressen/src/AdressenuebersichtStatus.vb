''' <summary>
''' View states numbered 0 to 2, so an unassigned variable of this type defaults to Ansehen.
''' </summary>
Public Enum AdressenuebersichtStatus
    Ansehen = 0
    Bearbeiten
    Anlegen
End Enum
