' Class with only an empty constructor, holding no state or behaviour.
Option Strict On
Public Class Rechnung_SuchAnzeige_Klein_Vorgänge

    Public Sub New()

    End Sub
End Class
