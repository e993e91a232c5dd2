''' <summary>The documents linked to the address (Dokumente_Adressen); a double click opens one.</summary>
Public Class AdrDetailsDokumente
    Inherits AdrDetailsListe

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        ' False makes the grid read-only and the rows are read with GetData, so no key defaults
        ' are set and saving the main form writes nothing here.
        MyBase.New(nAdresse, nMainForm, False)
    End Sub

    Protected Overrides Function Abfrage() As String
        Return "SELECT d.ID, d.Art, d.Beschreibung, d.Hinzugefügt, d.PfadMitDatei FROM Dokumente d INNER JOIN Dokumente_Adressen da ON da.DokumentID=d.ID" &
               " WHERE da.AdressNr=@Nummer AND da.AdressGrp=@Gruppe ORDER BY d.Hinzugefügt DESC"
    End Function

    Protected Overrides Sub Oeffnen(ByVal Zeile As DataRow)
        ' The stored path, passed through NZ, goes to Process.Start, which opens the file with its
        ' associated program.
        Process.Start(Quatero.Basis.Datentypen.UtilString.NZ(Zeile("PfadMitDatei")))
    End Sub
End Class
