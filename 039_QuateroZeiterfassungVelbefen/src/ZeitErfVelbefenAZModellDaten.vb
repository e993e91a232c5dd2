''' <summary>
''' Plain data holder pairing an AZNummer with a Name, without behavior.
''' </summary>
Public Class ZeitErfVelbefenAZModellDaten

    Public Property AZNummer As Integer

    Public Property Name As String

End Class
