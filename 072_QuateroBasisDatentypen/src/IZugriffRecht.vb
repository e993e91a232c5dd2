''' <summary>
''' Permission checks by numeric right type, optionally showing a refusal message, plus the current
''' user ID.
''' </summary>
Public Interface IZugriffRecht
    Overloads Function Berechtigt(ByVal nZugriffsRechtTyp As Integer) As Boolean
    Overloads Function Berechtigt(
        ByVal nZugriffsRechtTyp As Integer,
        ByVal NichtBerechtigtMeldung As Boolean) As Boolean
    Function GetCurrentUserID() As Integer
End Interface
