''' <summary>The calculation groups of the address (table AdressenKalkulationsGruppen).</summary>
Public Class AdrDetailsKalkulation
    Inherits AdrDetailsListe

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' Editable: rows are read with GetDataEdit and written when the main form saves.
        MyBase.New(nAdresse, nMainForm, True)
    End Sub

    Protected Overrides Function Abfrage() As String
        Return "SELECT * FROM AdressenKalkulationsGruppen WHERE AdrNummer=@Nummer AND AdrGruppe=@Gruppe"
    End Function

    Protected Overrides Sub SchluesselVorbelegen(ByVal dt As DataTable)
        ' These defaults tie each new row to the shown address.
        dt.Columns("AdrNummer").DefaultValue = m_Adresse.Nummer
        dt.Columns("AdrGruppe").DefaultValue = CInt(m_Adresse.Gruppe)
    End Sub
End Class
