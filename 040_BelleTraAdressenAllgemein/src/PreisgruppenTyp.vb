''' <summary>
''' Price-group modes keine, Immer and NurRechnung, stored as 0, 1 and 2.
''' </summary>
Public Enum PreisgruppenTyp
    keine = 0
    Immer = 1
    NurRechnung = 2
End Enum
