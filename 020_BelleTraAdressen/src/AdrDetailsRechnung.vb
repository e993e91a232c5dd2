''' <summary>The invoices of the address; a double click opens one (Adresse.RechnungÖffnen).</summary>
Public Class AdrDetailsRechnung
    Inherits AdrDetailsListe

    Private ReadOnly m_Filiale As Boolean

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain, ByVal Filiale As Boolean)
        MyBase.New(nAdresse, nMainForm, False)
        m_Filiale = Filiale
    End Sub

    ''' <summary>Branch invoices are the ones already sent on to the head office (VerkaufsdatenGesendetAn).</summary>
    Protected Overrides Function Abfrage() As String
        Return "SELECT Nummer As VorgangNr, Art, Erfassungsdatum, RechungsDatum, Inaktiv FROM KleinteilKopf WHERE KundenNummer=@Nummer AND Gruppe=@Gruppe" &
               If(m_Filiale, " AND VerkaufsdatenGesendetAn<>0", "") & " ORDER BY Nummer DESC"
    End Function

    Protected Overrides Sub Oeffnen(ByVal Zeile As DataRow)
        m_Adresse.RechnungÖffnen(CStr(Zeile("VorgangNr")))
    End Sub
End Class
