''' <summary>The links of the address (table AdressenHyperlinks); a double click opens one.</summary>
Public Class AdrDetailsHyperlinks
    Inherits AdrDetailsListe

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' True makes the grid editable; the rows are read with GetDataEdit and written when the
        ' main form saves.
        MyBase.New(nAdresse, nMainForm, True)
    End Sub

    Protected Overrides Function Abfrage() As String
        Return "SELECT * FROM AdressenHyperlinks WHERE AdrNummer=@Nummer AND AdrGruppe=@Gruppe ORDER BY ID"
    End Function

    Protected Overrides Sub SchluesselVorbelegen(ByVal dt As DataTable)
        ' New rows take the address keys as defaults; the group goes in as an integer, as it does
        ' in @Gruppe.
        dt.Columns("AdrNummer").DefaultValue = m_Adresse.Nummer
        dt.Columns("AdrGruppe").DefaultValue = CInt(m_Adresse.Gruppe)
    End Sub

    Protected Overrides Sub Oeffnen(ByVal Zeile As DataRow)
        Process.Start(Quatero.Basis.Datentypen.UtilString.NZ(Zeile("Hyperlink")))
    End Sub
End Class
