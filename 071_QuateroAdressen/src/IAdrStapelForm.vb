''' <summary>
''' Batch function forms switch their view through SetAnsicht and keep the option they were given.
''' </summary>
Public Interface IAdrStapelForm
    Sub SetAnsicht(ByVal nAdrStapelOption As AdrStapelOption)
    Property AdrStapelOption As AdrStapelOption
End Interface
