''' <summary>
''' Joins two strings where either may be RTF, using the controls RTF and RTF2 as working buffers
''' that load, merge and re-serialize content. AppendString concatenates plain text directly and
''' only goes through the controls when an RTF header is present. AppendStringWithAppendStyle
''' inserts the second document at the end of the first, then maps extra fonts onto font 0 and all
''' font sizes onto the first size found. GetAllFontSizeValues collects those size tokens, and each
''' call overwrites the controls' contents.
''' </summary>
Public Class frmRTF

    Function AppendString(ByVal strW As String, ByVal strAppend As String) As String
        ' Only a leading "{\rtf" marks input as RTF; if neither string has it, the result is plain
        ' concatenation.
        If Microsoft.VisualBasic.Left(strW, 5) = "{\rtf" Or Microsoft.VisualBasic.Left(strAppend, 5) = "{\rtf" Then
            If Microsoft.VisualBasic.Left(strW, 5) = "{\rtf" Then
                RTF.Rtf = strW
            Else
                ' Plain text is loaded through Text so the control produces RTF for it.
                RTF.Text = strW
            End If

            If Microsoft.VisualBasic.Left(strAppend, 5) = "{\rtf" Then
                RTF2.Rtf = strAppend
                RTF.SelectionStart = Len(RTF.Text)
                RTF.SelectionLength = Len(RTF2.Text)
                RTF2.SelectAll()
                RTF.SelectedRtf = RTF2.SelectedRtf
                RTF.Rtf = RTF.Rtf & strAppend
            Else
                RTF.AppendText(strAppend)
            End If
            AppendString = RTF.Rtf

        Else
            AppendString = strW & strAppend
        End If
    End Function

    Function AppendStringWithAppendStyle(ByVal strW As String, ByVal strAppend As String) As String
        Try

            RTF.Rtf = strW
            RTF2.Rtf = strAppend

            ' An empty selection at the end makes the SelectedRtf assignment insert rather than
            ' replace.
            RTF.Select(RTF.TextLength, 0)
            RTF.SelectedRtf = RTF2.Rtf
            Dim bln As Boolean
            bln = True
            Dim int As Integer = 1

            Dim strRTF As String = RTF.Rtf

            ' For N = 1, 2, ..., each pass deletes the font table entry "{\fN...}" up to its first
            ' closing brace and points "\fN" references at \f0; the loop stops at the first N with
            ' no entry.
            Do
                If strRTF.Contains("{" + "\f" & int & "\") Then
                    Dim indx As Integer = strRTF.IndexOf("{" + "\f" & int & "\")
                    If indx > -1 Then
                        Dim index2 As Integer = strRTF.IndexOf("}", indx)
                        strRTF = strRTF.Remove(indx, index2 - indx + 1)
                    End If
                    strRTF = strRTF.Replace("\f" & int & "", "\f0")
                Else
                    bln = False
                End If
                int = int + 1
            Loop While bln

            Dim scol As Collection = GetAllFontSizeValues(strRTF)
            Dim strfsfirst As String = ""

            ' The first collected token wins, so tokens "\fs20" then "\fs28" turn every "\fs28"
            ' into "\fs20".
            For Each strScol As String In scol
                If strfsfirst = "" Then
                    strfsfirst = strScol
                Else
                    strRTF = strRTF.Replace(strScol, strfsfirst)
                End If
            Next

            RTF.Rtf = strRTF
            AppendStringWithAppendStyle = RTF.Rtf
        Catch ex As Exception
            MsgBox(ex.StackTrace)
            RTF.Rtf = strW
            RTF2.Rtf = strAppend

            RTF.Select(RTF.TextLength, 0)
            RTF.SelectedRtf = RTF2.Rtf
            AppendStringWithAppendStyle = RTF.Rtf
        End Try
    End Function
    Private Function GetAllFontSizeValues(ByVal strRtfText As String) As Collection
        Dim scol As New Collection


        Dim int As Integer = strRtfText.IndexOf("\fs")
        Dim intW As Integer = strRtfText.LastIndexOf("\fs")

        Do
            ' A token ends at the next backslash or at the following space, and a token ended by a
            ' space keeps that space.
            Dim indLast As Integer = strRtfText.IndexOf("\", int + 1)
            Dim indLastEmty As Integer = strRtfText.IndexOf(" ", int)
            Dim strW As String = ""
            If (indLastEmty = -1 And Not indLast - 1) Or indLast < indLastEmty Then
                strW = strRtfText.Substring(int, indLast - int)
            Else
                strW = strRtfText.Substring(int, indLastEmty - int + 1)
            End If
            ' Substring(3) drops "\fs", so only tokens with a numeric size such as "\fs24" are
            ' kept.
            If IsNumeric(strW.Substring(3)) Then
                scol.Add(strW)
            End If
            int = strRtfText.IndexOf("\fs", int + 1)
        Loop Until int = -1

        GetAllFontSizeValues = scol
    End Function
End Class
