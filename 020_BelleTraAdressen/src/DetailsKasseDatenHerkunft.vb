''' <summary>
''' Data-origin choices numbered 0 to 2, so an unassigned variable of this type defaults to Normal.
''' </summary>
Public Enum DetailsKasseDatenHerkunft
    Normal = 0
    FilialAnsicht
    PersonalAnsicht
End Enum
