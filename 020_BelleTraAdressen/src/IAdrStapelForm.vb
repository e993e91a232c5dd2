''' <summary>
''' Single-method contract that lets a caller switch a form's view by passing an AdrStapelOption.
''' </summary>
Public Interface IAdrStapelForm
    Sub SetAnsicht(ByVal nAdrStapelOption As AdrStapelOption)
End Interface
