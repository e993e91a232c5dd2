' Drives each dialog through its shared Show call. ImDialog gets an answering action and that
' call, and a polling timer finds the visible dialog inside the modal loop that Show runs. Feld
' reads the dialog's controls, and the dialog is closed by a click or by Close. The assertions
' check what the dialog displayed and what Show returned.
Imports Quatero.Basis.Forms
Imports Xunit

''' <summary>
''' Shows the dialogs as the callers do (shared Show) and answers them from a timer that runs in
''' the dialog's own message loop.
''' </summary>
Public Class DialogTests

    ''' <summary>
    ''' The timer must start before zeigen runs, because zeigen blocks in the modal loop until the
    ''' dialog closes, and Tick fires inside that loop every 50 ms. Stopping the timer before
    ''' antworten keeps a later tick from answering the same dialog again. The Finally disposes the
    ''' timer even when Show throws.
    ''' </summary>
    Private Shared Function ImDialog(Of T As Form, R)(ByVal antworten As Action(Of T), ByVal zeigen As Func(Of R)) As R
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' Only a visible instance counts, so a form of type T that
                                   ' exists but is not yet shown waits for a later tick.
                                   Dim dlg = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                   If dlg IsNot Nothing Then
                                       timer.Stop()
                                       antworten(dlg)
                                   End If
                               End Sub
        timer.Start()
        Try
            Return zeigen()
        Finally
            timer.Dispose()
        End Try
    End Function

    Private Shared Function Feld(Of C As Control)(ByVal dlg As Form, ByVal name As String) As C
        ' Find also searches nested containers. Single fails the test if the name is missing or
        ' appears twice, and DirectCast fails if the control is not a C.
        Return DirectCast(dlg.Controls.Find(name, True).Single(), C)
    End Function

    <Fact>
    Public Sub Loeschfrage_EigeneTexte_NeinIstVorgabe_NeinGibtNein()
        Dim gesehen As String = Nothing
        Dim ergebnis = ImDialog(Of EvrovanMsgBox, EvrovanMsgBoxResult)(
            Sub(dlg)
                Dim ja = Feld(Of Button)(dlg, "btnJa"), nein = Feld(Of Button)(dlg, "btnNein")
                ' Joining five values into one string lets a single Equal check them all. The
                ' expected "0" means No comes first in tab order.
                gesehen = String.Join("|", ja.Text, nein.Text, nein.TabIndex, Feld(Of Button)(dlg, "btnOK").Visible, dlg.Text)
                nein.PerformClick()
            End Sub,
            Function() EvrovanMsgBox.Show("Position löschen?", EvrovanMsgBoxStyle.DialogLoeschenDefaultButtonNo, "Löschen", "Behalten", "Frage"))
        Assert.Equal("Löschen|Behalten|0|False|Frage", gesehen)
        Assert.Equal(EvrovanMsgBoxResult.EvrovanNo, ergebnis)
    End Sub

    <Fact>
    Public Sub OkGibtJa_SchliessenOhneKnopfGibtAbbruch()
        Dim stil = EvrovanMsgBoxStyle.ButtonOKOnly Or EvrovanMsgBoxStyle.PictureCritical
        Assert.Equal(EvrovanMsgBoxResult.EvrovanYes,
                     ImDialog(Of EvrovanMsgBox, EvrovanMsgBoxResult)(Sub(dlg) Feld(Of Button)(dlg, "btnOK").PerformClick(),
                                                                    Function() EvrovanMsgBox.Show("Fehler", stil)))
        ' Closing without a button gives EvrovanCancel, while OK gives EvrovanYes even though OK
        ' is the only button.
        Assert.Equal(EvrovanMsgBoxResult.EvrovanCancel,
                     ImDialog(Of EvrovanMsgBox, EvrovanMsgBoxResult)(Sub(dlg) dlg.Close(),
                                                                    Function() EvrovanMsgBox.Show("Fehler", stil)))
    End Sub

    <Fact>
    Public Sub EingabeBox_OkGibtEingabe_AbbrechenGibtVorschlag()
        Dim ok = ImDialog(Of EvrovanEingabeBox, IEvrovanEingabeBoxResult)(
            Sub(dlg)
                Feld(Of TextBox)(dlg, "Feld").Text = "Modell B"
                Feld(Of Button)(dlg, "btnOK").PerformClick()
            End Sub,
            Function() EvrovanEingabeBox.Show_ResultDetailed("Name:", "Neues Modell", "Modell A"))
        Assert.Equal("Modell B", ok.ResultText)
        Assert.Equal(DialogResult.OK, ok.DialogResult)

        Dim abbruch = ImDialog(Of EvrovanEingabeBox, IEvrovanEingabeBoxResult)(
            Sub(dlg)
                ' This text is thrown away on cancel, and the result falls back to the third
                ' argument of Show_ResultDetailed.
                Feld(Of TextBox)(dlg, "Feld").Text = "verworfen"
                Feld(Of Button)(dlg, "btnAbbrechen").PerformClick()
            End Sub,
            Function() EvrovanEingabeBox.Show_ResultDetailed("Name:", "Neues Modell", "Modell A"))
        Assert.Equal("Modell A", abbruch.ResultText)
        Assert.Equal(DialogResult.Cancel, abbruch.DialogResult)
    End Sub

End Class
