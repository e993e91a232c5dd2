''' <summary>
''' What this assembly needs from the running program: its paths, handed on at the start.
''' </summary>
Public Class DatenbankApp
    Public Shared Property ProgPfad As Datentypen.IProgPfad
End Class
