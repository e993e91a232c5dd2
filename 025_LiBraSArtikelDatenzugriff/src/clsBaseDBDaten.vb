''' <summary>
''' Overridable no-op base for data wrappers; CanConvertTo returns False.
''' </summary>
Public Class clsBaseDBDaten
    Public Overridable Function CanConvertTo(ByVal C As clsBaseDBDaten) As Boolean
        Return False
    End Function

    Public Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub
End Class
