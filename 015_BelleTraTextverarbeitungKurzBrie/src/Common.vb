''' <summary>
''' Declares two enums: a two-value function choice, and KurzBriefTyp with fixed values 0 to 3.
''' </summary>
Public Enum cmdFunktionenTyp
    FunktionBearbeiten
    FunktionSpeichern
End Enum
Public Enum KurzBriefTyp
    Adressen = 0
    Projekt = 1
    Regie = 2
    Bestellwesen = 3
End Enum
