''' <summary>
''' Links an order line to a booking in Bestellwesen_OÜ_Link, registering its header number and
''' running number as foreign keys.
''' </summary>
Public Class KÜ_BestellwesenLink
    Inherits KostenüberwachungBuchungslink

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal KopfNummer As String, ByVal LfdNr As Integer)
        MyBase.New(Con)
        LinkTabelle = "Bestellwesen_OÜ_Link"

        SetLinkFeld(New SqlClient.SqlParameter("KopfNummer", SqlDbType.VarChar, 10), KopfNummer, True)
        SetLinkFeld(New SqlClient.SqlParameter("LaufendeNummer", SqlDbType.Int), LfdNr, True)

    End Sub
End Class
