' One "Feld" column of an equipment row: its running number, column name, column type and value.
Imports Quatero.Basis

Public Class KDAusstattungFeld

    Public Property FeldNummer As Integer
    Public Property DBFeldName As String
    Public Property DBFeldTyp As Type
    Public Property Wert As Object

End Class
