''' <summary>
''' Declares a statistics flag, register number and date range, plus a change hook taking a property
''' name.
''' </summary>
Public Interface IAbschlussForm

    Property MitStatistik As Boolean
    Property KassenNr As Integer
    Property VonDatum As Date
    Property BisDatum As Date
    Sub PropertyChanged(Name As String)

End Interface
