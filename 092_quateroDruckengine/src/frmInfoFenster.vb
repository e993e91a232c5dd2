''' <summary>
''' Form whose SetInfoText puts the given string into the strInfo control's Text.
''' </summary>
Public Class frmInfoFenster
    Public Sub SetInfoText(ByVal strWert As String)
        strInfo.Text = strWert
    End Sub
End Class
