''' <summary>
''' Plain data holder for start and end dates, Multi and Pause doubles, and an ÜstKat value.
''' </summary>
Public Class Zeiten

    Public Property StartTime As Date

    Public Property EndTime As Date

    Public Property Multi As Double

    Public Property Pause As Double

    Public Property ÜstKat As Uestkat

End Class
