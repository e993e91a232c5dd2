''' <summary>The notes of the address (table AdressenLogbuch), newest first.</summary>
Public Class AdrDetailsNotizen
    Inherits AdrDetailsListe

    ''' <summary>Date of the chosen note.</summary>
    Public ReadOnly txtDatum As New Quatero.Controls.EvrovanTextBox With {.Name = "txtDatum", .Dock = DockStyle.Top}

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New(nAdresse, nMainForm, True)
        Controls.Add(txtDatum)
        txtDatum.DataBindings.Add("Text", bsListe, "Datum", True)
    End Sub

    ''' <summary>A note is being written and not yet saved.</summary>
    Public ReadOnly Property IsLogAktiv As Boolean
        Get
            Return m_SqlRe IsNot Nothing AndAlso m_SqlRe.DataTable.GetChanges() IsNot Nothing
        End Get
    End Property

    Protected Overrides Function Abfrage() As String
        Return "SELECT * FROM AdressenLogbuch WHERE AdrNummer=@Nummer AND AdrGruppe=@Gruppe ORDER BY Datum DESC, LogID DESC"
    End Function

    Protected Overrides Sub SchluesselVorbelegen(ByVal dt As DataTable)
        dt.Columns("AdrNummer").DefaultValue = m_Adresse.Nummer
        dt.Columns("AdrGruppe").DefaultValue = CInt(m_Adresse.Gruppe)
        dt.Columns("Datum").DefaultValue = Date.Today
    End Sub

    ''' <summary>Selects the note with this LogID (the list is read first when still empty).</summary>
    Public Sub SelectNotiz(ByVal nLogId As Integer)
        If bsListe.DataSource Is Nothing Then ShowAdresse(m_Adresse)
        bsListe.Position = bsListe.Find("LogID", nLogId)
    End Sub
End Class
