''' <summary>
''' Three delegate signatures that each take one DateTime and return nothing, so a single method
''' with that shape fits any of them.
''' </summary>
Public Delegate Sub tpKalenderMonatDayOnClick(datum As DateTime)
Public Delegate Sub tpKalenderMonatKWOnClick(datum As DateTime)
Public Delegate Sub tpKalenderWocheDayOnClick(datum As DateTime)
