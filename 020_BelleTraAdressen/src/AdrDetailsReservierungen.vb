''' <summary>The reservations (customer orders) of the customer; Filiale shows those of the branches.</summary>
Public Class AdrDetailsReservierungen
    Inherits AdrDetailsListe

    Private ReadOnly m_Filiale As Boolean

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain, ByVal Filiale As Boolean)
        MyBase.New(nAdresse, nMainForm, False)
        m_Filiale = Filiale
    End Sub

    ''' <summary>The branches' reservations are the ones made for the address in another branch (InfoFlag set).</summary>
    Protected Overrides Function Abfrage() As String
        Return "SELECT VorgangNr, DatumOrder, IhrZeichen, UnserZeichen, Bemerkung FROM Artikel_KundenReservierung WHERE KundenNr=@Nummer AND @Gruppe=1" &
               If(m_Filiale, " AND ISNULL(InfoFlag,0)<>0", "") & " ORDER BY DatumOrder DESC"
    End Function
End Class
