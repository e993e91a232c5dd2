''' <summary>
''' Handlers receive only the clicked date, with no sender or event arguments.
''' </summary>
Public Delegate Sub tpKalenderMonatKWOnClick(ByVal datum As Date)
