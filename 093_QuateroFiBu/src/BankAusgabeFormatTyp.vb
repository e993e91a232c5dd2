''' <summary>
''' Bank output format values: DTAUS is 0, and SEPA follows as 1.
''' </summary>
Public Enum BankAusgabeFormatTyp As Integer
    DTAUS = 0
    SEPA
End Enum
