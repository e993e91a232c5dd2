Public Class ZeitErfBuchungenFilterVonBis
    Public Property Von As Date
    Public Property Bis As Date
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Both fields are required; otherwise DialogResult stays unset and the dialog remains
        ' open.
        If Not cdeBis.Text.Equals("") AndAlso Not cdeVon.Text.Equals("") Then
            Von = CDate(cdeVon.Text)
            Bis = CDate(cdeBis.Text)
            ' Setting DialogResult closes the modal dialog; Von and Bis change only on this path.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("Bitte geben Sie ein Anfangs- und Enddatum an!")
        End If
    End Sub

    ''' <summary>Datumsfelder mit den Werten von-bis füllen</summary>
    ''' <param name="dtVon">Datum von</param>
    ''' <param name="dtBis">Datum bis</param>
    ''' <remarks>Ist das Datum von ungültig, wird das heutige Datum eingetragen. Ist das Datum bis kleiner als das Datum von, wird der nächste Tag eingetragen.</remarks>
    Sub SetVonBis(ByVal dtVon As Date, ByVal dtBis As Date)
        ' Date.MinValue means no start date. ToShortDateString later drops the time part of Now.
        If dtVon = Date.MinValue Then
            dtVon = Date.Now
        End If

        ' Keeps the range ordered: a start on the 10th and an end on the 5th give an end on the
        ' 11th. Equal dates stay unchanged.
        If dtVon > dtBis Then
            dtBis = dtVon.AddDays(1)
        End If

        cdeVon.Text = dtVon.ToShortDateString
        cdeBis.Text = dtBis.ToShortDateString
    End Sub
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
