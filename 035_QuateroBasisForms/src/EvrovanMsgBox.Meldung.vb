Partial Public Class EvrovanMsgBox
    ''' <summary>A plain message with an OK button.</summary>
    Public Shared Shadows Function Show(ByVal MsgText As String) As EvrovanMsgBoxResult
        Return Show(MsgText, EvrovanMsgBoxStyle.ButtonOKOnly)
    End Function
End Class
