''' <summary>
''' Carries an error code and its text description to whoever handles an error event.
''' </summary>
Public Class ea_ErrorEventArgs
    ' The numerical code that represents the error.
    Property ErrorCode As Program_Error_Codes

    ' The textual description.
    Property Description As String = Nothing

    Sub New(value As Program_Error_Codes,
             desc As String)
        ErrorCode = value
        Description = desc
    End Sub

End Class
