' Links a supplier invoice to a booking in Auftrag_Kreditoren_SplittNachkalk, whose running-number
' column is named KST_LfdNr. Supplier number, invoice number and cost centre are the foreign keys
' that BuchungExist matches on.
Imports System.Data.SqlClient

Public Class KÜ_KreditorenLink
    Inherits KostenüberwachungBuchungslink

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal LieferantNr As Integer, ByVal KST As String, ByVal RechnungNr As String, ByVal RechnungDatum As DateTime, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String)
        MyBase.New(Con)

        LinkTabelle = "Auftrag_Kreditoren_SplittNachkalk"
        Me.FeldnameLfdNr = "KST_LfdNr"

        SetLinkFeld(New SqlParameter("LiefNummer", SqlDbType.Int), LieferantNr, True)
        SetLinkFeld(New SqlParameter("RechNr", SqlDbType.VarChar, 20), RechnungNr, True)
        SetLinkFeld(New SqlParameter("RechDatum", SqlDbType.DateTime), RechnungDatum)
        ' The gross amount goes into the column Betrag.
        SetLinkFeld(New SqlParameter("Betrag", SqlDbType.Float), BruttoBetrag)
        SetLinkFeld(New SqlParameter("NettoBetrag", SqlDbType.Float), NettoBetrag)
        SetLinkFeld(New SqlClient.SqlParameter("gebucht", SqlDbType.Bit), True)
        SetLinkFeld(New SqlParameter("KST", SqlDbType.VarChar, 10), KST, True)
        SetLinkFeld(New SqlParameter("Bemerkung", SqlDbType.VarChar, 50), Bemerkung)

        ' Turning adjustment off makes BuchungExist return False without querying.
        BestehendeBuchungAutomatischAnpassen = False
    End Sub
End Class
