''' <summary>
''' Links a Regie process number to a booking in Kleinteil_OÜ_Link; the number is not registered as
''' a foreign key.
''' </summary>
Public Class KÜ_RegieLink
    Inherits KostenüberwachungBuchungslink

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal RegieVorgangNr As String)
        MyBase.New(Con)
        LinkTabelle = "Kleinteil_OÜ_Link"

        SetLinkFeld(New SqlClient.SqlParameter("RegieNummer", SqlDbType.VarChar, 10), RegieVorgangNr)
    End Sub
End Class
