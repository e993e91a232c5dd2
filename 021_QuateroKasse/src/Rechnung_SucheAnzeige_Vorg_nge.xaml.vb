''' <summary>
''' Declares three classes, none adding members or logic in this code.
''' </summary>
Public Class Anzahlung_SucheAnzeige_Vorgänge
End Class

Public Class Rechnung_SucheAnzeige_Vorgänge
End Class

Public Class Gutschein_SucheAnzeige_Vorgänge
End Class
