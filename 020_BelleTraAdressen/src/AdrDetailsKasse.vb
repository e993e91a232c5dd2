''' <summary>
''' The till receipts of the address (Normal), of the address in the branches (FilialAnsicht) or
''' the ones a staff member took (PersonalAnsicht); a double click prints one again.
''' </summary>
Public Class AdrDetailsKasse
    Inherits AdrDetailsListe

    Private ReadOnly m_Herkunft As DetailsKasseDatenHerkunft

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain, ByVal Herkunft As DetailsKasseDatenHerkunft)
        MyBase.New(nAdresse, nMainForm, False)
        m_Herkunft = Herkunft
    End Sub

    Protected Overrides Function Abfrage() As String
        Dim Auswahl As String = "SELECT KassenNr, BelegNr, Datum, AdrGruppe, AdrNummer FROM KassenBelege WHERE "
        Select Case m_Herkunft
            Case DetailsKasseDatenHerkunft.PersonalAnsicht
                Return Auswahl & "KassiererNummer=@Nummer AND @Gruppe=@Gruppe ORDER BY Datum DESC"
            Case DetailsKasseDatenHerkunft.FilialAnsicht
                Return Auswahl & "AdrNummer=@Nummer AND AdrGruppe=@Gruppe AND VerkaufsdatenGesendetAn<>0 ORDER BY Datum DESC"
            Case Else
                Return Auswahl & "AdrNummer=@Nummer AND AdrGruppe=@Gruppe ORDER BY Datum DESC"
        End Select
    End Function

    Protected Overrides Sub Oeffnen(ByVal Zeile As DataRow)
        m_Adresse.KassenBelegDrucken(CInt(Zeile("BelegNr")))
    End Sub
End Class
