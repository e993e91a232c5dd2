' Copies each hint in the passed collection into a row of a local DataTable, binds it through
' BSKalkulation to GridHinweise and renames three column headers. Times are stored as preformatted
' text. OK only closes the form.
Imports Quatero.Basis.Forms
Imports System.Collections.ObjectModel

#Region "Zeiterfassung Buchen – Vorgänge kopieren - Buchen von Zeiten: Auswahlmaske für Vorgäng zum Kopieren etc., die für den Benutzer nützliche Hinweise beinhaltet"
Partial Public Class ZeitErfBuchenVorgaengeZeitenHinweise
    Inherits EvrovanForm

    ''' <summary>
    ''' Füllt das Grid als Hinweis für den Benutzer.
    ''' </summary>
    ''' <param name="hinweisCol">Auszugebende Hinweisdaten</param>
    Public Sub New(ByVal hinweisCol As Collection(Of clsZeitErfBuchenVorgangZeitenHinweis))
        InitializeComponent()

        Dim t As New DataTable()
        ' Columns are added without a type, so they hold strings.
        t.Columns.Add("VorgangsArt")
        t.Columns.Add("VorgangsNr")
        t.Columns.Add("KalkZeit")
        t.Columns.Add("BisGebZeit")
        For Each hw As clsZeitErfBuchenVorgangZeitenHinweis In hinweisCol
            Dim r As DataRow = t.NewRow()
            r("VorgangsArt") = hw.VorgangsArt
            r("VorgangsNr") = hw.VorgangsNr
            ' N2 gives two decimals with thousands grouping in the current culture, e.g. 1234.5
            ' becomes "1,234.50" or "1.234,50".
            r("KalkZeit") = hw.KalkZeit.ToString("N2")
            r("BisGebZeit") = hw.BisGebZeit.ToString("N2")
            t.Rows.Add(r)
        Next

        BSKalkulation.DataSource = t
        GridHinweise.DataSource = BSKalkulation

        Try
            ' Headers are renamed only when the grid generated columns; VorgangsNr keeps its
            ' column name as header.
            If GridHinweise.Columns.Count > 0 Then
                GridHinweise.Columns("VorgangsArt").HeaderText = "Art"
                GridHinweise.Columns("KalkZeit").HeaderText = "kalkulierte Zeit"
                GridHinweise.Columns("BisGebZeit").HeaderText = "Zeit bisher"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
#End Region
