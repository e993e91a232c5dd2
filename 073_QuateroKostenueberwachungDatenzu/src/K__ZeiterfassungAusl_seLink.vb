''' <summary>
''' Reuses the time-record link setup but writes to ZF_Auslöse_OÜ_Link, with automatic adjustment of
''' existing bookings switched on.
''' </summary>
Public Class KÜ_ZeiterfassungAuslöseLink
    Inherits KÜ_ZeiterfassungLink

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal ZF_SatzID As Integer)
        MyBase.New(Con, ZF_SatzID)
        BestehendeBuchungAutomatischAnpassen = True

        LinkTabelle = "ZF_Auslöse_OÜ_Link"

    End Sub
End Class
