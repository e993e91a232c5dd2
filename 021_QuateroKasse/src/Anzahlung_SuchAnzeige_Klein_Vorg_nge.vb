''' <summary>
''' Declares an empty class with no members or behavior of its own.
''' </summary>
Public Class Anzahlung_SuchAnzeige_Klein_Vorgänge

End Class
