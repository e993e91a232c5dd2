''' <summary>
''' Exposes a single read-only program identifier string.
''' </summary>
Public Interface IGlobals
    ReadOnly Property ProgID() As String
End Interface
