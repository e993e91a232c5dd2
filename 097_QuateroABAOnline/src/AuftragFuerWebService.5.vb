' Lets the user undo the status of a row in the measurement (Messwerte) and equipment
' (Ausstattung) grids, and marks edited rows before saving them. Option Compare Text makes string
' comparisons in this file case-insensitive. The StatusNichtAufBearbeitet flag and
' m_BearbeitungsStatus are shared with the cell-change handlers and decide whether an edit changes
' a row's status.
Option Compare Text

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Imports Quatero.WebService.TelbeNia.NotebookAbgleich
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.RegieDaten.RegieAuftrag
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Lager.Bewegung
Imports Quatero.Lager.Kommision
Imports Quatero.Adressen.Allgemein
Imports Quatero.Adressen
Imports Quatero.Adressen.Telefon
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.RegieDaten
Imports Quatero.Terminplaner
Imports Quatero.Dokumente
Imports Quatero.Artikel.Suchen

Partial Public Class AuftragFuerWebService : Inherits EvrovanForm

    ''' <summary>
    ''' Edit mode of the form. The cell-change handlers act only in Bearbeiten.
    ''' </summary>
    Private Enum BearbteitungsStatus
        Anlegen = 1
        Bearbeiten = 2
        Ansehen = 3
    End Enum





    'Status unzurückgesetzt
    Private Sub StatusRückgängig(grd As Controls.EvrovanDataGridView, ZeilenIndex As Integer)
        ' Setting this flag stops the cell-change handlers from promoting a row reset to
        ' Nixgeändert straight back to Bearbeitet when the status cell is written below.
        StatusNichtAufBearbeitet = True


        Dim StatusSpaltenName As String = "Status"
        ' The measurement grid names its status column clmStatus; every other grid uses Status.
        If grd.Name = "grdMesswerte" Then StatusSpaltenName = "clmStatus"

        If EvrovanMsgBox.Show("Möchten Sie den Status zurücksetzen.",
                           EvrovanMsgBoxStyle.ButtonYesNo,
                           "Status ändern",
                           "Abbrechen",
                           "Änderungen nicht spreichern") = EvrovanMsgBoxResult.EvrovanYes Then

            ' An unbound or empty grid has no row at ZeilenIndex, so nothing can be reset.
            If grd.DataSource Is Nothing OrElse grd.Rows.Count = 0 Then Exit Sub

            ' Steps back one level: Gelöscht becomes Bearbeitet, and Bearbeitet becomes
            ' Nixgeändert. A Neu row is removed outright; a Nixgeändert row stays as it is.
            If grd.Rows(ZeilenIndex).Cells(StatusSpaltenName).Value = KT_ABA_Notebook.eStatus.Gelöscht Then
                grd.Rows(ZeilenIndex).Cells(StatusSpaltenName).Value = KT_ABA_Notebook.eStatus.Bearbeitet
            ElseIf grd.Rows(ZeilenIndex).Cells(StatusSpaltenName).Value = KT_ABA_Notebook.eStatus.Bearbeitet Then
                grd.Rows(ZeilenIndex).Cells(StatusSpaltenName).Value = KT_ABA_Notebook.eStatus.Nixgeändert
            ElseIf grd.Rows(ZeilenIndex).Cells(StatusSpaltenName).Value = KT_ABA_Notebook.eStatus.Neu Then
                grd.Rows.RemoveAt(ZeilenIndex)
            End If
        End If
    End Sub


    Private Sub btnRückgängigMesswerte_Click(sender As Object, e As EventArgs) Handles btnRückgängigMesswerte.Click
        If grdMesswerte.Visible = False Then Exit Sub
        ' The parentheses pass the current row index by value.
        Call StatusRückgängig(grdMesswerte, (m_AktMesswertIndex))
    End Sub

    Private Sub btnRückgängigAusstattung_Click(sender As Object, e As EventArgs) Handles btnRückgängigAusstattung.Click
        If grdAusstattung.Visible = False Then Exit Sub
        Call StatusRückgängig(grdAusstattung, (m_AktAusstattungIndex))
    End Sub

    ''' <summary>
    ''' The grid shows this message in place of its own error dialog. Cancel is set so the failed
    ''' value is not taken.
    ''' </summary>
    Private Sub grdMesswerte_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdMesswerte.DataError
        MsgBox("Falscher Eingabewert", MsgBoxStyle.Exclamation, "Achtung")
        e.Cancel = True
    End Sub

    Private Sub grdAusstattung_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdAusstattung.DataError
        MsgBox("Falscher Eingabewert", MsgBoxStyle.Exclamation, "Achtung")
        e.Cancel = True
    End Sub


    Private Sub grdMesswerte_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdMesswerte.CellValueChanged
        ' m_BeimMesswerteSpeichern blocks re-entry while grdMesswerteSpeichern itself writes
        ' cells.
        If grdMesswerte Is Nothing OrElse grdMesswerte.Rows.Count <= 0 OrElse m_BearbeitungsStatus <> BearbteitungsStatus.Bearbeiten OrElse m_BeimMesswerteSpeichern Then Exit Sub
        ' Only untouched rows are promoted to Bearbeitet; Neu and Gelöscht rows keep their status.
        ' Every change is saved at once either way.
        If (grdMesswerte.Rows(e.RowIndex).Cells("clmStatus").Value = KT_ABA_Notebook.eStatus.Nixgeändert AndAlso StatusNichtAufBearbeitet = False) Then
            grdMesswerte.Rows(e.RowIndex).Cells("clmStatus").Value = KT_ABA_Notebook.eStatus.Bearbeitet

        End If
        Call grdMesswerteSpeichern()
    End Sub

    Private Sub grdAusstattung_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdAusstattung.CellValueChanged
        If grdAusstattung Is Nothing OrElse grdAusstattung.Rows.Count <= 0 OrElse m_BearbeitungsStatus <> BearbteitungsStatus.Bearbeiten Then Exit Sub
        ' Same rule as for the measurements: only a Nixgeändert row becomes Bearbeitet, unless a
        ' status undo is in effect.
        If (grdAusstattung.Rows(e.RowIndex).Cells("Status").Value = KT_ABA_Notebook.eStatus.Nixgeändert AndAlso StatusNichtAufBearbeitet = False) Then
            grdAusstattung.Rows(e.RowIndex).Cells("Status").Value = KT_ABA_Notebook.eStatus.Bearbeitet
        End If

        Call grdAusstattungSpeichern()
    End Sub
    Private Sub grdMesswerte_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles grdMesswerte.RowValidated

    End Sub

    Private Sub grdAusstattung_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles grdAusstattung.RowValidated

    End Sub

End Class
