' Defines a data record holding a weekday number, Beginn and Ende dates and a decimal Pause, plus
' a Collection subclass for holding such records.
Imports System.Collections.ObjectModel

Public Class ZeitErfWochenModell
    Public Property Wochentag As Integer
    Public Property Beginn As Date
    Public Property Ende As Date
    Public Property Pause As Decimal

End Class

Public Class ZeitErfWochenModellCollection
    Inherits Collection(Of ZeitErfWochenModell)
End Class
