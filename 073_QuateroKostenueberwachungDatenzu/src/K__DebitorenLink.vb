' Links a customer invoice to a booking in Auftrag_Debitoren_SplittNachkalk. Each constructor
' chains down to the connection-only one, which sets that table.
Imports System.Data.SqlClient

Public Class KÜ_DebitorenLink
    Inherits KostenüberwachungBuchungslink

    ''' <summary>
    ''' Deletes only when BuchungExist finds a row for the current Art and ProjektNr. With automatic
    ''' adjustment off, BuchungExist returns False, so nothing is deleted.
    ''' </summary>
    Public Sub Löschen()

        If BuchungExist(Me.Art, Me.ProjektNr) Then

            DeleteLink()

        End If

    End Sub

    ''' <summary>
    ''' Gives zero amounts and an empty note, and switches automatic adjustment on.
    ''' </summary>
    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal RechnungNr As String)
        Me.New(Con, RechnungNr, 0, 0, "", True)
    End Sub

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal RechnungNr As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String)
        Me.New(Con, RechnungNr, NettoBetrag, BruttoBetrag, Bemerkung, False)
    End Sub

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection, ByVal RechnungNr As String, ByVal NettoBetrag As Double, ByVal BruttoBetrag As Double, ByVal Bemerkung As String, ByVal BestehendeBuchungAnpassen As Boolean)
        Me.New(Con)

        Me.BestehendeBuchungAutomatischAnpassen = BestehendeBuchungAnpassen

        ' The invoice number is the only foreign key, so BuchungExist matches on it alone; the
        ' amounts, the note and gebucht=True are plain fields.
        SetLinkFeld(New SqlParameter("RechNr", SqlDbType.VarChar, 20), RechnungNr, True)
        SetLinkFeld(New SqlParameter("BruttoBetrag", SqlDbType.Float), BruttoBetrag)
        SetLinkFeld(New SqlParameter("NettoBetrag", SqlDbType.Float), NettoBetrag)
        SetLinkFeld(New SqlClient.SqlParameter("gebucht", SqlDbType.Bit), True)

        SetLinkFeld(New SqlParameter("Bemerkung", SqlDbType.VarChar, 50), Bemerkung)

    End Sub

    Public Sub New(ByVal Con As System.Data.SqlClient.SqlConnection)
        MyBase.New(Con)

        LinkTabelle = "Auftrag_Debitoren_SplittNachkalk"

    End Sub
End Class
