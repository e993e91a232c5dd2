' Holds one working-time entry for an address number and group: its date, start and end times, and
' category.
Imports Quatero.Basis.Datentypen

Public Class ZeitErfArbZeitCL

    Public Property AdrNr As Integer
    Public Property AdrGr As Integer
    Public Property Datum As Date
    Public Property Anfangszeit As Date
    Public Property Endzeit As Date
    Public Property Kategorie As Kategorie


    Public Sub GetArbeitszeiten()

    End Sub

End Class
