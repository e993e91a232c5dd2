''' <summary>
''' Contract for objects raising AnzahlSelected1Changed with the sender and an Integer count.
''' </summary>
Public Interface IPosSelected1
	Event AnzahlSelected1Changed(ByVal Sender As Object, ByVal AnzahlGewählt As Integer)
End Interface
