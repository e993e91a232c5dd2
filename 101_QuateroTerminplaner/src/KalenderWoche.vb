''' <summary>
''' Plain data holders for a calendar week, its days and a collection of weeks, with no behavior of
''' their own.
''' </summary>
Public Class KalenderWoche
	Public KW As Integer
	Public Monat As Date
	Public PixelWidht As Integer
	Public Tage As List(Of KalenderWochenTag)
End Class

Public Class KalenderWochenTag
	Public Tag As Date
	Public KW As Integer

End Class

Public Class KalenderWocheCollection
	Inherits ObjectModel.Collection(Of KalenderWoche)
End Class
