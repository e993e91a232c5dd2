''' <summary>
''' One dictionary word: its ID, its first-seen spelling and its occurrence count, which starts at
''' 1.
''' </summary>
Public Class clsWort
    Public ID As Integer

    Public Value As String
    Public Anzahl As Integer = 1

    Public Sub New(ByVal AID As Integer, ByVal AValue As String)
        ID = AID
        Value = AValue
    End Sub
End Class
