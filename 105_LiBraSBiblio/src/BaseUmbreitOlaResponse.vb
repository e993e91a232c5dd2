''' <summary>Answer of Umbreit's online availability query (clsUmbreitAPI.StartWebOlaLiBraS).</summary>
Public Class BaseUmbreitOlaResponse
    Public Property isError As Boolean
    Public Property Fehlertext As String = ""
    Public Property response As New UmbreitOlaAntwort

    ''' <summary>The title's availability: quantity, message, price, central warehouse discount and flag.</summary>
    Public Class UmbreitOlaAntwort
        Public Property liefermenge As Double
        Public Property meldenummer As String = ""
        Public Property MeldeText As String = ""
        Public Property preis As Double
        Public Property zlrabatt As Double
        Public Property zltitel As Boolean
    End Class
End Class
