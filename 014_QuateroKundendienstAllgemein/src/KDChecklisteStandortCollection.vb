' Keeps checklist locations keyed by their database ID, so each ID can appear only once.
Imports System.Collections.ObjectModel

Public Class KDChecklisteStandortCollection
	Inherits KeyedCollection(Of Integer, KDChecklisteStandort)

#Region "Konstruktor"
	Public Sub New()

	End Sub
#End Region
#Region "Overrides"

	''' <summary>
	''' Items that were never saved all have ID 0, so adding a second one throws a duplicate key
	''' exception.
	''' </summary>
	Protected Overrides Function GetKeyForItem(ByVal item As KDChecklisteStandort) As Integer
		Return item.ID
	End Function

#End Region
End Class
