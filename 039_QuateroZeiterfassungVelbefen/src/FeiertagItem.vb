' Moved from 002 (Quatero.Zeiterfassung), which uses 039; the name stays.
Namespace Global.Quatero.Zeiterfassung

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

End Namespace
