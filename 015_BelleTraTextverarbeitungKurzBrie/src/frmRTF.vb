''' <summary>
''' Joins two strings through the form's RTF and RTF2 controls when either one starts with an RTF
''' header, and returns RTF in that case; otherwise it uses plain concatenation.
''' </summary>
Public Class frmRTF

    Public Function AppendString(ByVal strW As String, ByVal strAppend As String) As String

        ' The test is a case-sensitive match on the first five characters. A non-RTF first string
        ' is loaded as plain text, so the result is still RTF.
        If Strings.Left(strW, 5) = "{\rtf" Or Strings.Left(strAppend, 5) = "{\rtf" Then

            If Strings.Left(strW, 5) = "{\rtf" Then
                RTF.Rtf = strW
            Else
                RTF.Text = strW
            End If

            If Strings.Left(strAppend, 5) = "{\rtf" Then
                RTF2.Rtf = strAppend
                RTF.SelectionStart = Len(RTF.Text)
                RTF.SelectionLength = Len(RTF2.Text)
                RTF2.SelectAll()
                RTF.SelectedRtf = RTF2.SelectedRtf
                RTF.Rtf = RTF.Rtf & strAppend
            Else
                RTF.AppendText(strAppend)
            End If

            Return RTF.Rtf
        Else
            Return strW & strAppend
        End If
    End Function

End Class
