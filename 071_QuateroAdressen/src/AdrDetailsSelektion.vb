''' <summary>The user-defined fields of the address (table AdressenUserdef, one row per address).</summary>
Public Class AdrDetailsSelektion
    Inherits AdrDetailsListe

    ''' <summary>The first field of the row, the one Enter in the header moves to.</summary>
    Public ReadOnly cmbUserdef1 As New ComboBox With {.Name = "cmbUserdef1", .Dock = DockStyle.Top}

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New(nAdresse, nMainForm, True)
        grdListe.AllowUserToAddRows = False
        Controls.Add(cmbUserdef1)
        cmbUserdef1.DataBindings.Add("Text", bsListe, "Userdef1", True)
    End Sub

    Protected Overrides Function Abfrage() As String
        Return "SELECT * FROM AdressenUserdef WHERE AdrNummer=@Nummer AND AdrGruppe=@Gruppe"
    End Function

    ''' <summary>An address without its row gets one, so its fields can be filled.</summary>
    Protected Overrides Sub SchluesselVorbelegen(ByVal dt As DataTable)
        dt.Columns("AdrNummer").DefaultValue = m_Adresse.Nummer
        dt.Columns("AdrGruppe").DefaultValue = CInt(m_Adresse.Gruppe)
        If dt.Rows.Count = 0 Then dt.Rows.Add(dt.NewRow())
    End Sub
End Class
