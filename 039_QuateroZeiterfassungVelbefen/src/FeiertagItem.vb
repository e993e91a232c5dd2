''' <summary>
''' Describes one holiday: its date, name, flags and Stunden value.
''' </summary>
Public Class FeiertagItem

	Public Property IsGesetzlich As Boolean
	Public Property Datum As Date
       Public Property IsArbeitsfrei As Boolean
	Public Property Stunden As Double
	Public Property Name As String

   End Class
