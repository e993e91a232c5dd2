''' <summary>
''' Address groups (column Gruppe of table Adressen): fitters are kept with the staff, group 4.
''' </summary>
Public Enum enAdressgruppe As Byte
    Monteur = 4
End Enum
