' Plain property-only classes that each pair an integer number with a name; the first also carries
' a Double amount.
Imports System

'Kassen
Public Class Kassen_Struct_cbo
    Public Property KassenNr As Integer
    Public Property KassenName As String
    Public Property AnfangsBestand As Double
End Class

'Personal
Public Class Personal_Struct_cbo
    Public Property Nummer As System.Int32
    Public Property SuchName As [String]
End Class
