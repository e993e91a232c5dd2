''' <summary>
''' Contract holding a position collection and receiving two count-change notifications with sender
''' and count.
''' </summary>
Public Interface IPosZusammenstellen


	Property PositionenCollection() As clsBasePositionCollection


	Sub AnzahlLinkedPositionenGewaehltChanged(ByVal Sender As Object, ByVal AnzahlGewählt As Integer)
	''' <summary>
	''' The signature matches IPosSelected1.AnzahlSelected1Changed, so this method can handle that
	''' event.
	''' </summary>
	Sub AnzahlSelected1Changed(ByVal Sender As Object, ByVal AnzahlGewählt As Integer)
End Interface
