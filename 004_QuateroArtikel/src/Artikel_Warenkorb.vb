''' <summary>
''' Holds a single parameterless Senden method whose body performs no action.
''' </summary>
Public Class Artikel_Warenkorb

    Public Sub Senden()

    End Sub

End Class
