''' <summary>The further phone numbers and contacts of the address (table Telefon).</summary>
Public Class AdrDetailsKontakt
    Inherits AdrDetailsListe

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New(nAdresse, nMainForm, True)
    End Sub

    Protected Overrides Function Abfrage() As String
        Return "SELECT * FROM Telefon WHERE AdrNummer=@Nummer AND AdrGruppe=@Gruppe ORDER BY ZeilenNr"
    End Function

    Protected Overrides Sub SchluesselVorbelegen(ByVal dt As DataTable)
        dt.Columns("AdrNummer").DefaultValue = m_Adresse.Nummer
        dt.Columns("AdrGruppe").DefaultValue = CInt(m_Adresse.Gruppe)
        ' Each new line takes the number after the address's highest one (a default would give all new lines the same).
        AddHandler dt.TableNewRow, Sub(s, e) e.Row("ZeilenNr") = Quatero.Basis.Datentypen.UtilInt.NZ(dt.Compute("MAX(ZeilenNr)", "")) + 1
    End Sub
End Class
