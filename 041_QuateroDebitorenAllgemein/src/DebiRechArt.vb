''' <summary>
''' Values Alle to Ueberzahlt run 0 to 3; Fällige is explicitly 5, so 4 is unassigned.
''' </summary>
Public Enum DebiRechArt
    Alle
    Offen
    Bezahlt
    Ueberzahlt
    Fällige = 5
End Enum
