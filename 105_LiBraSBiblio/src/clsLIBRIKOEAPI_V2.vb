''' <summary>
''' Könemann/Bratavan through the catalogue's second interface: the same queries and hits as
''' clsLIBRIKOEAPI, chosen where the settings name the second interface.
''' </summary>
Public Class clsLIBRIKOEAPI_V2
    Inherits clsLIBRIKOEAPI
End Class
