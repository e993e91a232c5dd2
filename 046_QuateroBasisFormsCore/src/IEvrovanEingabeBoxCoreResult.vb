''' <summary>
''' Carries the entered text and how an input dialog was closed.
''' </summary>
Public Interface IEvrovanEingabeBoxCoreResult
	Property ResultText() As String
	Property DialogResult() As DialogResult
End Interface
