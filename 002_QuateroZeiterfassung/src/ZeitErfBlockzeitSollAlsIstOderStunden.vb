''' <summary>
''' Dialog that asks whether block time takes the target time as actual time or uses entered hours.
''' Its two radio buttons clear each other, and OK stores the choice in Result and closes with
''' DialogResult.OK.
''' </summary>
Public Class ZeitErfBlockzeitSollAlsIstOderStunden

    Enum SollAlsIstOderStunden
        undefiniert = -1
        SollalsIst = 1
        Eingabe = 2
    End Enum

    ''' <summary>
    ''' Stays undefiniert unless OK is clicked, so a cancelled dialog leaves this value.
    ''' </summary>
    Public Property Result As SollAlsIstOderStunden = SollAlsIstOderStunden.undefiniert

    Private Sub rbSollIst_CheckedChanged(sender As Object, e As EventArgs) Handles rbSollIst.CheckedChanged
        If rbSollIst.Checked Then
            rbAngegebenZeit.Checked = False
        End If
    End Sub

    Private Sub rbAngegebenZeit_CheckedChanged(sender As Object, e As EventArgs) Handles rbAngegebenZeit.CheckedChanged
        If rbAngegebenZeit.Checked Then
            rbSollIst.Checked = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rbSollIst.Checked Then
            Result = SollAlsIstOderStunden.SollalsIst
        Else
            Result = SollAlsIstOderStunden.Eingabe
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
