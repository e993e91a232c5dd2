' Fills the detail form's text boxes from one grid row, splitting the semicolon-separated
' Beschreibung cell into mechanic, month, year and description.
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Basis.DataSets.zeit
Imports Quatero.Basis.Datenbank
Public Class ZeitErfProglogMonAbschlDetails
    Public Sub New(ByVal row As DataGridViewRow)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Try
            txtUser.Text = UtilString.NZ(row.Cells("Benutzer").Value, 0)
            txtDatum.Text = UtilString.NZ(row.Cells("Datum").Value, "Undef.")
            ' Part 0 is not read; parts 1 to 4 are.
            Dim arrBeschreibung() As String = UtilString.NZ(row.Cells("Beschreibung").Value, String.Empty).Split(";"c)
            ' With fewer than five parts, the exception is caught and the following boxes keep
            ' their defaults.
            txtMonteur.Text = UtilString.NZ(arrBeschreibung(1), "Undef.")
            ' A month part "3" gives MonthName(3), a space, then the year part.
            txtMonatJahr.Text = UtilString.NZ(MonthName(CInt(arrBeschreibung(2))), String.Empty) & " " & UtilString.NZ(arrBeschreibung(3), String.Empty)
            txtBeschreibung.Text = UtilString.NZ(arrBeschreibung(4))
        Catch ex As Exception

        End Try


    End Sub
End Class
