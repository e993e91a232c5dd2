''' <summary>
''' Coloured title bar at the top of each detail form; the forms set text, image and colours.
''' </summary>
Public Class KISHeaderLabel
    Inherits Label
End Class
