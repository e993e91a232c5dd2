''' <summary>
''' Each value counts the days in its range, so Monday to Friday is 5.
''' </summary>
Public Enum UtilDateWochenTagtype
    MontagBisFreitrag = 5
    MontagBisSamstag = 6
    MontagBisSonntrag = 7
End Enum
