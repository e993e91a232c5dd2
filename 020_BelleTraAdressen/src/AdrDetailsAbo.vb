''' <summary>The subscriptions of the customer: reservation positions made for a subscription (AboLink).</summary>
Public Class AdrDetailsAbo
    Inherits AdrDetailsListe

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New(nAdresse, nMainForm, False)
    End Sub

    Protected Overrides Function Abfrage() As String
        ' @Gruppe=1 limits the list to addresses of group 1, so any other group gets no rows. The
        ' newest orders come first.
        Return "SELECT l.AboVorgangNr, l.AboVorgangLfdNr, r.VorgangNr, r.DatumOrder FROM Artikel_KundenReservierung r " &
               "INNER JOIN Artikel_KundenReservierung_Details_AboLink l ON l.ResVorgangNr=r.VorgangNr WHERE r.KundenNr=@Nummer AND @Gruppe=1 ORDER BY r.DatumOrder DESC"
    End Function
End Class
