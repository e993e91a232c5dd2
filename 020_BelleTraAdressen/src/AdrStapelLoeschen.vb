''' <summary>Deletes the picked addresses after one confirmation; those that fail are listed.</summary>
Public Class AdrStapelLoeschen
    Inherits AdrStapelFunktion

    Public Sub New()
        MyBase.New()
        NeuerButton("Löschen", AddressOf Loeschen)
    End Sub

    Private Sub Loeschen()
        ' The table holds Nummer and Gruppe of each picked row and is read only after the
        ' preview's choice has been stored.
        Dim dt As DataTable = GewaehlteAdressen()
        If dt.Rows.Count = 0 Then
            MsgBox("Keine Adresse ausgewählt.", MsgBoxStyle.Exclamation, "Adressen Stapel löschen")
            Return
        End If
        If Quatero.Basis.Forms.EvrovanMsgBox.Show("'" & dt.Rows.Count & "' Adresse/n wirklich löschen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "Adressen Stapel löschen") <> Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then Return
        Dim NichtGeloescht As New List(Of String)
        For Each r As DataRow In dt.Rows
            Dim Adr As New Adresse(CInt(r("Nummer")), CType(CInt(r("Gruppe")), AdrGruppe))
            ' Löschen(False) suppresses the per-address message. Failures are collected by number,
            ' so one failing address does not stop the rest, and the list is shown once at the
            ' end.
            If Not Adr.Löschen(False) Then NichtGeloescht.Add(CStr(Adr.Nummer))
        Next
        If NichtGeloescht.Count > 0 Then MsgBox("Nicht gelöscht: " & String.Join(", ", NichtGeloescht), MsgBoxStyle.Exclamation, "Adressen Stapel löschen")
        ' The log entry is written whenever the question was answered Yes, even if some or all
        ' deletions failed.
        Belletra.Basis.Logging.Anlegen("Adressen wurden im Stapel gelöscht", Belletra.Basis.Logging.LibrasModul.Adressen)
        ' The preview is reloaded so that deleted addresses drop out of it.
        VorschauAktualisieren()
    End Sub
End Class
