''' <summary>
''' Two enumerations: kinds of short letter, and edit-or-save command modes.
''' </summary>
Public Enum KurzBriefTyp
    Adressen
    Projekt
    Regie
    Bestellwesen
    EinzelnerBrief
End Enum

Public Enum cmdFunktionenTyp
    FunktionBearbeiten
    FunktionSpeichern
End Enum
