''' <summary>
''' Holds the maximum lengths for the Bezeichnung and Feld1 macro row values.
''' </summary>
Public Class KDMakroZeilenBase
    Public Const MAX_LENGTH_Bezeichnung As Integer = 30
    Public Const MAX_LENGTH_Feld1 As Integer = 50
    Public Sub New()

    End Sub

End Class
