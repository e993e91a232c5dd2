''' <summary>
''' Links a time-recording record to a booking in ZF_OÜ_Link. It keeps the SatzID in intZF_SatzID
''' and asks the base for automatic adjustment.
''' </summary>
Public Class KÜ_ZeiterfassungLink
    Inherits KostenüberwachungBuchungslink

    Friend intZF_SatzID As Integer

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal ZF_SatzID As Integer)
        MyBase.New(Con, True)
        LinkTabelle = "ZF_OÜ_Link"
        intZF_SatzID = ZF_SatzID

        SetLinkFeld(New SqlClient.SqlParameter("SatzID", SqlDbType.Int, ZF_SatzID), ZF_SatzID)
    End Sub
End Class
