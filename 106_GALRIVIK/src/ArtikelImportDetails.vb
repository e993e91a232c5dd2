''' <summary>
''' Fade direction (0 or 1) and fade speeds, numbered 0 (verySlow) to 5 (ultraFast).
''' </summary>
Public Enum BlendDirection
    Einblenden
    Ausblenden
End Enum

Public Enum BlendSpeed
    verySlow
    slow
    middle
    fast
    veryFast
    ultraFast
End Enum
