''' <summary>
''' The view ZeitErfMain shows in its sub-form holder; closing saves the state of the view shown.
''' </summary>
Public Enum ZeitErfSubForm
    Buchungen
    Import
    Moatsabschluss
    EvrovanCloud
    Mobile
    Export
    SollIst
End Enum
