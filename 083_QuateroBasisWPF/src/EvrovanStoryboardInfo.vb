''' <summary>
''' Declares an empty class with no members, so it holds no data or behavior.
''' </summary>
Public Class EvrovanStoryboardInfo

End Class
