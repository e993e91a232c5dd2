Partial Public Class clsUmbreitAPI
    ''' <summary>
    ''' Tries the credentials of the central warehouse's availability query (OLA). As with
    ''' StartWebOlaLiBraS no OLA service is set up here, so the test fails.
    ''' </summary>
    Public Function TestZentrallagerOlaZugangsdaten(Benutzer As String, Passwort As String, VKN As String) As Boolean
        Return Not StartWebOlaLiBraS("", 0).isError
    End Function
End Class
