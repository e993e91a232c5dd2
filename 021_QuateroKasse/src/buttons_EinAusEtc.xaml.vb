''' <summary>
''' Code-behind for a control whose behaviour lies entirely in its markup.
''' </summary>
Public Class buttons_EinAusEtc
End Class
