''' <summary>
''' The points of the customer card (table Kundenkarten_Punkte) with the buttons to credit or redeem
''' points (AdrDetailsKundenkartenPunkteEinloesen).
''' </summary>
Public Class AdrDetailsKundenkartenPunkte
    Inherits AdrDetailsListe

    Private ReadOnly tsPunkte As New ToolStrip With {.Name = "tsPunkte"}

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' False makes the list read-only: nothing is saved with the main form, and a double click
        ' does nothing since Oeffnen is not overridden.
        MyBase.New(nAdresse, nMainForm, False)
        Controls.Add(tsPunkte)
        tsPunkte.Items.Add("Punkte einzahlen", Nothing, Sub() Buchen(AdrDetailsKundenkartenPunkteEinloesen.KundenkartenPunkteBuchungModus.Einzahlen))
        tsPunkte.Items.Add("Punkte einlösen", Nothing, Sub() Buchen(AdrDetailsKundenkartenPunkteEinloesen.KundenkartenPunkteBuchungModus.Einloesen))
    End Sub

    Protected Overrides Function Abfrage() As String
        ' The rows are found through the card number of the address row with this number and
        ' group.
        Return "SELECT p.* FROM Kundenkarten_Punkte p INNER JOIN Adressen a ON a.KundenKartenNr=p.KundenKartenNr WHERE a.Nummer=@Nummer AND a.Gruppe=@Gruppe"
    End Function

    Private Sub Buchen(ByVal Modus As AdrDetailsKundenkartenPunkteEinloesen.KundenkartenPunkteBuchungModus)
        ' KundenKartenNr comes from the loaded address data; the online balance is read before the
        ' dialog opens, and the list is read again after it closes so new bookings show.
        If Not m_Adresse.Datengeladen Then m_Adresse.Nachlesen()
        Dim Stand As Double = CDbl(Belletra.Basis.KundenKartenPunkte.getPunktestandOnline(m_Adresse.KundenKartenNr))
        Using frm As New AdrDetailsKundenkartenPunkteEinloesen(m_Adresse, Stand, Modus, m_MainForm)
            frm.ShowDialog(Me)
        End Using
        ShowAdresse(m_Adresse)
    End Sub
End Class
