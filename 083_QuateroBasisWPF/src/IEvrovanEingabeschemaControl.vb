''' <summary>
''' A control that takes part in an input schema (clsEvrovanEingabeschema): the schema finds it
''' in the visual or logical tree by its ControlID.
''' </summary>
Public Interface IEvrovanEingabeschemaControl
    Property ControlID As String
End Interface
