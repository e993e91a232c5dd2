' A dialog that reads a search term from txtNummer and, if it is not empty, hands it to
' EloRemote.Suchen_AlleBelege and then closes. The click handlers delegate to fktOK and fktAbbruch
' under On Error Resume Next. The key handlers send Enter to the form's accept or cancel button
' and move focus by hand among the three controls.
Imports System.Windows.Forms
Public Class frmAlleBelegeSuchen

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        On Error Resume Next
        fktOK()
    End Sub

    Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
        On Error Resume Next
        fktAbbruch()
    End Sub

    Private Function fktOK()
        On Error Resume Next
        Dim EloControl As New EloRemote
        Dim Suchstring As String

        Suchstring = txtNummer.Text

        ' An empty term shows a notice and leaves the dialog open so the user can enter one.
        If Suchstring.Length <= 0 Then
            MsgBox("Es muß ein Suchkriterium vorhanden sein.", 64, "!!! ACHTUNG !!!")
            Exit Function
        Else
            EloControl.Suchen_AlleBelege(Suchstring)
            ' Under Resume Next, the dialog still closes if the search call raises an error.
            Me.Close()
        End If
    End Function

    Private Function fktAbbruch()
        On Error Resume Next
        Me.Close()
    End Function

    Private Sub txtNummer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNummer.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            btnOK.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            btnAbbruch.Focus()
        End If
    End Sub

    Private Sub btnAbbruch_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAbbruch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.CancelButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtNummer.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            btnOK.Focus()
        End If
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnOK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            btnAbbruch.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtNummer.Focus()
        End If
    End Sub
End Class
