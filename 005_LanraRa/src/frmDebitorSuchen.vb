''' <summary>
''' Dialog that collects search criteria for a debtor search and hands them to
''' EloRemote.Suchen_Debitor. OK checks that at least one text field has content. It then places the
''' number field in a parameter slot chosen by the document type in cboSuchenNach, runs the search
''' and closes the form. Cancel just closes the form. The key handlers move focus through the fields
''' in a fixed ring on Tab and Shift+Tab, and they pass Enter on to the accept or cancel button.
''' </summary>
Public Class frmDebitorSuchen

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' On Error Resume Next swallows any exception from fktOK, so a failed search is never
        ' reported to the user.
        On Error Resume Next
        fktOK()
    End Sub

    Private Sub btnAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbruch.Click
        On Error Resume Next
        fktAbbruch()
    End Sub

    ''' <summary>
    ''' Suchen_Debitor takes positional parameters: the first five carry the common fields, and each
    ''' of the eight after them holds a number for one document type, so txtNummer lands in at most
    ''' one of those slots.
    ''' </summary>
    Private Function fktOK()
        On Error Resume Next
        Dim EloR As New EloRemote
        Dim strEingabe As String
        ' Joining all six boxes tests them in one step: entering only "4711" in txtKdNr gives
        ' length 4 and passes. The combo selection does not count as a criterion.
        strEingabe = txtPNr.Text & txtKzBez.Text & txtBez.Text & txtKdNr.Text & txtKdRefNr.Text & txtNummer.Text
        If strEingabe.Length <= 0 Then
            MsgBox("Es muß wenigsten ein Suchkriterium vorhanden sein.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "!!! ACHTUNG !!!")
            Exit Function
        End If
        ' The case labels must match the combo text exactly, including upper case and the umlaut;
        ' any other text falls through to Case Else.
        Select Case cboSuchenNach.Text
            Case "ANGEBOT"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, txtNummer.Text, "", "", "", "", "", "", "")
            Case "AUFTRAGSBESTÄTIGUNG"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", txtNummer.Text, "", "", "", "", "", "")
            Case "BLANKETT"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", txtNummer.Text, "", "", "", "", "")
            Case "GUTSCHRIFT"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", txtNummer.Text, "", "", "", "")
            Case "LIEFERSCHEIN"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", txtNummer.Text, "", "", "")
            Case "MAHNUNG"
                ' For MAHNUNG the number goes into the third position, where the other cases pass
                ' txtBez, so txtBez is not sent at all.
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtNummer.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", "")
            Case "MATERIALBEDARFSLISTE"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", txtNummer.Text, "")
            Case "RECHNUNG"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", txtNummer.Text)
            ' KUNDENDIENSTBERICHT makes the same call as Case Else, so txtNummer is ignored for
            ' this choice.
            Case "KUNDENDIENSTBERICHT"
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", "")
            Case Else
                EloR.Suchen_Debitor(txtPNr.Text, txtKzBez.Text, txtBez.Text, txtKdNr.Text, txtKdRefNr.Text, "", "", "", "", "", "", "", "")
        End Select
        ' Because of On Error Resume Next, the form still closes if Suchen_Debitor raised an
        ' error.
        Me.Close()
    End Function

    Private Function fktAbbruch()
        On Error Resume Next
        Me.Close()
    End Function

    ''' <summary>
    ''' Focus ring on Tab: txtPNr, txtKzBez, txtBez, txtKdNr, txtKdRefNr, cboSuchenNach, txtNummer,
    ''' btnAbbruch, btnOK, then back to txtPNr; Shift+Tab walks it backwards.
    ''' </summary>
    Private Sub txtPNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPNr.KeyDown
        ' Shift+Tab has to be tested before plain Tab, because the plain Tab test alone would also
        ' match Shift+Tab and move focus forward.
        If e.KeyCode = Keys.Enter Then
            AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            btnOK.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtKzBez.Focus()
        End If
    End Sub

    Private Sub txtKzBez_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKzBez.KeyDown
        If e.KeyCode = Keys.Enter Then
            AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtPNr.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtBez.Focus()
        End If
    End Sub

    Private Sub txtBez_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBez.KeyDown
        If e.KeyCode = Keys.Enter Then
            AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtKzBez.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtKdNr.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From here on the handlers are attached to KeyUp despite their KeyDown names, so they react
    ''' when the key is released.
    ''' </summary>
    Private Sub txtKdNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKdNr.KeyUp
        If e.KeyCode = Keys.Enter Then
            AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtBez.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            txtKdRefNr.Focus()
        End If
    End Sub

    Private Sub txtKdRefNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKdRefNr.KeyUp
        If e.KeyCode = Keys.Enter Then
            AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtKdNr.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            cboSuchenNach.Focus()
        End If
    End Sub

    Private Sub cboSuchenNach_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSuchenNach.KeyUp

    End Sub

    Private Sub txtNummer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNummer.KeyUp
        If e.KeyCode = Keys.Enter Then
            AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            cboSuchenNach.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            btnAbbruch.Focus()
        End If
    End Sub

    Private Sub btnAbbruch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAbbruch.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter on the cancel button clicks the form's CancelButton instead of its
            ' AcceptButton.
            CancelButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            txtNummer.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            btnOK.Focus()
        End If
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnOK.KeyUp
        If e.KeyCode = Keys.Enter Then
            AcceptButton.PerformClick()
        ElseIf e.KeyCode = Keys.Tab And e.Shift = True Then
            btnAbbruch.Focus()
        ElseIf e.KeyCode = Keys.Tab Then
            ' Tab from OK wraps around to txtPNr, which closes the focus ring.
            txtPNr.Focus()
        End If
    End Sub
End Class
