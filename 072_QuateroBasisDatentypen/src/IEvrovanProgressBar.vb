''' <summary>
''' Progress reporter: a title, an info text, a total, and increments of newly processed records.
''' </summary>
Public Interface IEvrovanProgressBar
    Function Title() As String
    Function Infotext() As String
    Property TotalRecords() As Integer
    Sub UpdateProgress(ByVal AnzahlNeuVerarbeitet As Integer)
End Interface
