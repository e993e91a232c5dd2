' Contract for a position collection bound to an order number. It creates positions, copies them,
' and inserts them ahead of a given position. It also carries the calculation settings (work
' values, minutes and price per work value, raw materials, XRechnung checks) and the order kind.
' Two sorted lookups map a string key to the positions that share it.
Imports System.Collections.ObjectModel

Public Interface IProjektRegiePositionCollection
	Property AuftragNr() As String


	Sub CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition)
	Function CreatePosition(ByVal NewRow As Boolean) As clsBaseProjektRegiePosition
	''' <summary>
	''' Takes an array, so several positions go in with one call, all ahead of EinfügenVor.
	''' </summary>
	Sub Insert(ByVal E() As clsBaseProjektRegiePosition, ByVal EinfügenVor As clsBaseProjektRegiePosition)
	ReadOnly Property AllowPosAppend() As Boolean
	Property UseArbeitswerte() As Boolean
	Property MinutenProArbeitswert() As Double
	Property RohstoffeKalkulieren() As Boolean
	ReadOnly Property VorgangArt() As Byte
	Property PreisProArbeitswert() As Double

	''' <summary>
	''' Builds a separate collection for the sub-positions under ParentPos, typed as the base
	''' collection.
	''' </summary>
	Function CreateUnterposCollection(ByVal ParentPos As clsBaseProjektRegiePosition) As clsBasePositionCollection
	Property XRechnungBedingungenPruefen() As Boolean

	''' <summary>
	''' Sorted by key, with a List per key, because several positions can carry the same key.
	''' </summary>
	ReadOnly Property OZIndex() As SortedList(Of String, List(Of clsBaseProjektRegiePosition))
	ReadOnly Property HKZBestellNrIndex() As SortedList(Of String, List(Of clsBaseProjektRegiePosition))


End Interface
