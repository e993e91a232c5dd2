''' <summary>
''' The connection to Word for letters and mail merges: CheckWord starts Word (or takes the running
''' one) and tells the user when it is not there.
''' </summary>
Public Class WordCon

    ''' <summary>The Word application after a successful CheckWord, late-bound.</summary>
    Public Property WordApplication As Object

    Public Function CheckWord() As Boolean
        Try
            WordApplication = CreateObject("Word.Application")
            Return WordApplication IsNot Nothing
        Catch ex As Exception
            MsgBox("Microsoft Word konnte nicht gestartet werden." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Word")
            Return False
        End Try
    End Function

End Class
