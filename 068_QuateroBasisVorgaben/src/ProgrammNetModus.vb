''' <summary>
''' The value of App.ProgrammModus.ProgrammNetModus that this part asks for; the full list
''' (ProgrammNetModusTyp) lies in Quatero.Basis, above this part, with the same numbers.
''' </summary>
Friend Enum ProgrammNetModus As Byte
    NetOnlyWPF = 2
End Enum
