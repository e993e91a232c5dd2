''' <summary>The sub-addresses of the address (table Adressen_UnterAdressen); a double click shows one.</summary>
Public Class AdrDetailsUnterAdressen
    Inherits AdrDetailsListe

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' True: the list can be edited and is saved when the main form saves.
        MyBase.New(nAdresse, nMainForm, True)
    End Sub

    Protected Overrides Function Abfrage() As String
        Return "SELECT * FROM Adressen_UnterAdressen WHERE HauptNummer=@Nummer AND HauptGruppe=@Gruppe ORDER BY UnterNummer"
    End Function

    Protected Overrides Sub SchluesselVorbelegen(ByVal dt As DataTable)
        ' New rows belong to this main address; the sub-address group defaults to the main
        ' address's group.
        dt.Columns("HauptNummer").DefaultValue = m_Adresse.Nummer
        dt.Columns("HauptGruppe").DefaultValue = CInt(m_Adresse.Gruppe)
        dt.Columns("UnterGruppe").DefaultValue = CInt(m_Adresse.Gruppe)
    End Sub

    Protected Overrides Sub Oeffnen(ByVal Zeile As DataRow)
        ' The main form switches to the sub-address, built from the row's number and group.
        m_MainForm.ShowAdresse(New Adresse(CInt(Zeile("UnterNummer")), CType(CInt(Zeile("UnterGruppe")), AdrGruppe)))
    End Sub
End Class
