''' <summary>
''' Describes one weekday's booking (start, end, break and multiplier), with a collection type that
''' holds several.
''' </summary>
Public Class Buchen
    Public Property Wochentag As Integer
    Public Property Beginn As Date
    Public Property Ende As Date
    Public Property Pause As Decimal
    Public Property Multi As Decimal


End Class
Public Class BuchenCollection
    Inherits ObjectModel.Collection(Of Buchen)

End Class
