''' <summary>
''' A search dialog that collects search criteria and passes them in one call to
''' `EloRemote.Suchen_Kreditor`, then closes. `fktOK` refuses to search when every field is empty.
''' It then chooses which argument slots receive `txtNummer` and `txtBelegNr` from the document type
''' in `cboSuchenNach`. The combo's change handler shows `txtBelegNr` only for types that use it.
''' The key handlers send Enter to the accept or cancel button and drive a fixed Tab / Shift+Tab
''' cycle that skips `txtBelegNr` while it is hidden.
''' </summary>
Public Class frmKreditorSuchen
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form-Designer generierter Code "

    Public Sub New()
        MyBase.New()

        'Aufruf, der für den Windows Form-Designer erforderlich ist.
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Errors are resumed past, so a failure inside the search never escapes the click handler.
        On Error Resume Next
        Call fktOK()
    End Sub

    Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
        On Error Resume Next
        Call fktAbbruch()
    End Sub

    Private Function fktOK()

        On Error Resume Next

        Dim Remote As New EloRemote
        ' The joined text is empty only when every field is empty; a single space in any field
        ' already counts as a criterion.
        Dim Suchkriterien As String = txtPNr.Text & txtKzBez.Text & txtBez.Text & txtKdNr.Text & txtKdRefNr.Text & txtNummer.Text & txtBelegNr.Text

        If Suchkriterien.Length <= 0 Then
            ' 64 + 0 gives an information icon with only an OK button; the dialog stays open so
            ' the user can fill a field.
            MsgBox("Es muß wenigsten ein Suchkriterium vorhanden sein.", 64 + 0, "!!! ACHTUNG !!!")
            Exit Function
        End If

        ' The first five arguments are the same for every type; only the slot for `txtNummer`
        ' moves: 6th for BESTELLUNG, 9th for LIEFERSCHEIN, 7th for RECHNUNG, 10th for GUTSCHRIFT.
        ' `txtBelegNr` goes to the 8th slot for the last two. Any other text drops both fields.
        Select Case cboSuchenNach.Text
            Case "BESTELLUNG"
                Call Remote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, txtNummer.Text, "", "", "", "")
            Case "LIEFERSCHEIN"
                Call Remote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", txtNummer.Text, "")
            Case "RECHNUNG"
                Call Remote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", txtNummer.Text, txtBelegNr.Text, "", "")
            Case "GUTSCHRIFT"
                Call Remote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", txtBelegNr.Text, "", txtNummer.Text)
            Case Else
                Call Remote.Suchen_Kreditor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "")
        End Select

        ' Because errors are resumed, the form closes even when the search call fails.
        Me.Close()

    End Function

    Private Function fktAbbruch()

        On Error Resume Next

        Me.Close()

    End Function

    ''' <summary>
    ''' Clearing the hidden field stops an old value from passing the at-least-one-criterion check
    ''' for types that never send it.
    ''' </summary>
    Private Sub cboSuchenNach_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSuchenNach.SelectedValueChanged
        If cboSuchenNach.Text = "RECHNUNG" Or cboSuchenNach.Text = "GUTSCHRIFT" Then
            lblBelegNr.Visible = True
            txtBelegNr.Visible = True
        Else
            txtBelegNr.Text = ""
            lblBelegNr.Visible = False
            txtBelegNr.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Enter triggers the form's `AcceptButton`; Tab moves forward and Shift+Tab backward through
    ''' PNr, KzBez, Bez, KdNr, KdRefNr, the combo, Nummer, BelegNr, Abbruch, OK.
    ''' </summary>
    Private Sub txtPNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPNr.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            btnOK.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtKzBez.Focus()
        End If

    End Sub

    Private Sub txtKzBez_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKzBez.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtPNr.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtBez.Focus()
        End If

    End Sub

    Private Sub txtBez_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBez.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtKzBez.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtKdNr.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Bound to `KeyUp` despite its name, so it reacts on key release, as do the handlers below.
    ''' </summary>
    Private Sub txtKdNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKdNr.KeyUp

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtBez.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtKdRefNr.Focus()
        End If

    End Sub

    Private Sub txtKdRefNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKdRefNr.KeyUp

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtKdNr.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            cboSuchenNach.Focus()
        End If

    End Sub

    ''' <summary>
    ''' With no code here, keys in the combo keep the control's default behaviour.
    ''' </summary>
    Private Sub cboSuchenNach_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSuchenNach.KeyUp

    End Sub

    Private Sub txtNummer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNummer.KeyUp

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            cboSuchenNach.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            ' `txtBelegNr` is visible only for RECHNUNG or GUTSCHRIFT; otherwise focus jumps
            ' straight to the cancel button.
            If txtBelegNr.Visible = True Then
                txtBelegNr.Focus()
            Else
                btnAbbruch.Focus()
            End If
        End If

    End Sub

    Private Sub txtBelegNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBelegNr.KeyUp

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtNummer.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            btnAbbruch.Focus()
        End If

    End Sub

    Private Sub btnAbbruch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAbbruch.KeyUp

        If e.KeyCode = Keys.Enter Then
            ' On the cancel button Enter uses `CancelButton`, so it closes without searching.
            Me.CancelButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            ' Mirrors the forward skip from `txtNummer`, landing on whichever field is currently
            ' last.
            If txtBelegNr.Visible = True Then
                txtBelegNr.Focus()
            Else
                txtNummer.Focus()
            End If
        ElseIf e.KeyCode = Keys.Tab Then
            btnOK.Focus()
        End If

    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnOK.KeyUp

        If e.KeyCode = Keys.Enter Then
            Me.AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            btnAbbruch.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            ' Tab from OK wraps back to the first field, closing the cycle.
            txtPNr.Focus()
        End If

    End Sub
End Class
