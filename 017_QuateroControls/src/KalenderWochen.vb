''' <summary>
''' Data holders for calendar weeks: week number, month, pixel width and the days belonging to the
''' week.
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
    Inherits System.Collections.ObjectModel.Collection(Of KalenderWoche)
End Class
