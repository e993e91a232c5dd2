''' <summary>
''' Base of the planner's tpErinnerungProvider; the reminder work itself stands in tpErinnerung.
''' </summary>
Public Class tpErinnerungBaseProvider
End Class
