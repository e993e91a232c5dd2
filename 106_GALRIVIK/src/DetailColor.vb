''' <summary>
''' Two color choices: FlowPanelFarbe is 0 and Hervorgehoben is 1.
''' </summary>
Public Enum DetailColor
    FlowPanelFarbe
    Hervorgehoben
End Enum
