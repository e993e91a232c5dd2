''' <summary>
''' Dialog form for choosing one of six categories by radio button; each button's Tag is turned into
''' Result, which the caller can read after OK closes the form.
''' </summary>
Public Class ZeitErfWochenModellFormUEKatAuswahl
    Enum ÜkatAuswahlResult
        Ü1 = 0
        Ü2 = 1
        Ü3 = 2
        Ü4 = 3
        Ü5 = 4
        Ü6 = 5
        noResult = 6
    End Enum

    ''' <summary>
    ''' noResult marks that no button has been chosen yet.
    ''' </summary>
    Property Result As ÜkatAuswahlResult = ÜkatAuswahlResult.noResult

    Sub New(strTag As String)
        Me.InitializeComponent()
        Me.Text = "ÜKat für " & strTag & " auswählen"
    End Sub

    Private Sub rb_ValueChanged(sender As System.Windows.Forms.RadioButton, e As EventArgs) Handles rbÜ1.CheckedChanged, rbÜ2.CheckedChanged, rbÜ3.CheckedChanged, rbÜ4.CheckedChanged, rbÜ5.CheckedChanged, rbÜ6.CheckedChanged
        If sender.Checked Then
            For Each ctl As Control In gbAuswahl.Controls
                If ctl.GetType Is GetType(RadioButton) Then
                    Dim rb As RadioButton = CType(ctl, RadioButton)
                    ' Buttons are matched by Tag, so unchecking every other one keeps a single
                    ' selection.
                    If Not rb.Tag = sender.Tag Then
                        rb.Checked = False
                    End If
                End If
            Next
        End If
        ' Tag must hold the enum's integer, e.g. Tag 2 gives Ü3.
        Me.Result = CInt(sender.Tag)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
