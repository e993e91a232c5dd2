''' <summary>
''' Handlers receive only the clicked day's date, with no sender or event arguments.
''' </summary>
Public Delegate Sub tpKalenderMonatDayOnClick(ByVal datum As Date)
