''' <summary>
''' Dialog offering up to eight choices. AddOption puts each label on the first of Button1 to
''' Button8 whose text still starts with "Button" and makes that button visible; a ninth call
''' changes nothing. Setting Visible to True moves every hidden button's Top to 1 and places
''' cmdAbbruch 10 pixels below the first hidden button's top, not counting Button1 when a later
''' button is hidden too. It then fits the form height to end 10 pixels below cmdAbbruch. Clicking
''' button n stores 100 + n in ResultGewaehlt and closes with DialogResult.OK. cmdAbbruch closes
''' with Cancel and leaves ResultGewaehlt unchanged.
''' </summary>
Public Class frmWähleOption
    Public ResultGewaehlt As Integer

    Public Sub SetBeschreibung(ByVal Bez As String)
        InfoText.Text = Bez
    End Sub

    Public Sub AddOption(ByVal Bez As String)
        Dim i As Int16
        Dim cntr As Button
        For i = 1 To 8
            cntr = CType(Choose(i, Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8), Button)
            If Strings.Left(cntr.Text, 6) = "Button" Then
                cntr.Visible = True
                cntr.Text = Bez
                Exit For
            End If
        Next i
    End Sub

    Public Overloads Property Visible() As Boolean
        Set(ByVal value As Boolean)
            Dim i As Int16
            Dim cntr As Button
            Dim firstClear As Int16

            If value Then
                For i = 1 To 8
                    cntr = CType(Choose(i, Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8), Button)
                    If Not cntr.Visible Then
                        If firstClear = 0 Then
                            cmdAbbruch.Top = cntr.Top + 10
                        End If
                        firstClear = i - 1
                        cntr.Top = 1
                    End If
                Next i
                Me.Height = cmdAbbruch.Height + cmdAbbruch.Top + 10
            End If
            MyBase.Visible = value
        End Set
        Get
            Return MyBase.Visible
        End Get
    End Property

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SetResult(101)
    End Sub

    Private Sub SetResult(ByVal nr As Integer)
        ResultGewaehlt = nr
        If nr = 2 Then
            Me.DialogResult = nr
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        SetResult(102)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SetResult(103)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SetResult(104)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SetResult(105)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        SetResult(106)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        SetResult(107)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        SetResult(108)
    End Sub

    Private Sub cmdAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbbruch.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
