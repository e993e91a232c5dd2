''' <summary>
''' Explicit values keep each member's number stable when the members are reordered.
''' </summary>
Public Enum EvrovanDataGridViewColumnFormat
    Text = 0
    Betrag = 1
    Datum = 2
    DatumZeit = 3
    AuswahlFeld = 4
    Prozent = 5
End Enum
