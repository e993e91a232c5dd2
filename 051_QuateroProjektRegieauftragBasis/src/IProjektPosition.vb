''' <summary>
''' Minimal position contract: a string key, a price per wage minute and EP, both Double.
''' </summary>
Public Interface IProjektPosition
	Property SonstKey() As String
	Property PreisProLohnminute() As Double
	Property EP() As Double


End Interface
