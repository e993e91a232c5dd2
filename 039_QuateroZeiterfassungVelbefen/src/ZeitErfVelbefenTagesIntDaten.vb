''' <summary>
''' One exported day record; the export reads TagesIntID, MitarbeiterNr, Datum and TagesID, and
''' loads times separately.
''' </summary>
Public Class ZeitErfVelbefenTagesIntDaten

    Public Property TagesIntID As Integer

    Public Property MitarbeiterNr As Integer

    Public Property Datum As Date
    Public Property Beginn As String
    Public Property Ende As String
    Public Property Pause As String
    Public Property TagesID As Integer

End Class
