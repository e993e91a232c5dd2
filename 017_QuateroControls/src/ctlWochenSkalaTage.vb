''' <summary>
''' Day ranges for the week scale, numbered by how many days they cover.
''' </summary>
Public Enum ctlWochenSkalaTage
    MontagBisFreitrag = 5
    MontagBisSamstag = 6
    MontagBisSonntrag = 7
End Enum
