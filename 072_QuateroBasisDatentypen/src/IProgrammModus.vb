''' <summary>
''' The values are implicit: Evrovan is 0 and QuaveTix is 1. Add new options only at the end.
''' </summary>
Public Enum BaseSoftwarehausOption
    Evrovan
    QuaveTix
    ''' <summary>The book-trade programs (LiBraS, statistics).</summary>
    Belletra
    Bratavan
End Enum

Public Interface IProgrammModus
    Property ProgrammNetModus() As Byte
    Property ProgrammModulModus As Byte
End Interface
