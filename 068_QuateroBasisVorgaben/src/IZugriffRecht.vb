''' <summary>
''' Checks an integer access-right type, optionally with a Boolean flag, and returns the current
''' user ID.
''' </summary>
Public Interface IZugriffRecht

    Function Berechtigt_Interface(nZugriffsRechtTyp As Integer) As Boolean

    Function Berechtigt_Interface(nZugriffsRechtTyp As Integer, NichtBerechtigtMeldung As Boolean) As Boolean

    Function GetCurrentUserID_Interface() As Integer
End Interface
