''' <summary>
''' Contract that decides from a file name alone whether an implementer can import it.
''' </summary>
Public Interface IDateiImport
    Function CanImport(ByVal Dateiname As String) As Boolean
End Interface
