Imports System.IO
Imports System.Text

''' <summary>
''' Mail to the user's mail program: recipients and attachments are collected, SendMailPopup
''' writes the mail as a draft (.eml, marked unsent) and opens it there, so the user sends it.
''' </summary>
Public Class clsMapiClient

    Private ReadOnly lstEmpfaenger As New List(Of String)
    Private ReadOnly lstAnhaenge As New List(Of String)

    ''' <summary>False when the address is no mail address.</summary>
    Public Function AddRecipientTo(ByVal adresse As String) As Boolean
        Try
            Dim a As New Net.Mail.MailAddress(Trim(adresse))
            lstEmpfaenger.Add(a.Address)
            Return True
        Catch ex As FormatException
            Return False
        End Try
    End Function

    ''' <summary>False when the file is not there.</summary>
    Public Function AddAttachment(ByVal datei As String) As Boolean
        ' Only checked here; the file is read when the mail is written.
        If Not File.Exists(datei) Then Return False
        lstAnhaenge.Add(datei)
        Return True
    End Function

    Public Sub SendMailPopup(ByVal betreff As String, ByVal text As String)
        ' A new GUID for each file, so repeated calls never overwrite an open draft.
        Dim pfad As String = Path.Combine(Path.GetTempPath(), "GALRIVIK_" & Guid.NewGuid().ToString("N") & ".eml")
        Dim grenze As String = "----=_" & Guid.NewGuid().ToString("N")
        Dim sb As New StringBuilder
        sb.AppendLine("X-Unsent: 1")
        sb.AppendLine("To: " & String.Join(", ", lstEmpfaenger))
        ' The subject is sent as a base64 encoded word, so umlauts survive in the ASCII file.
        sb.AppendLine("Subject: =?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(betreff)) & "?=")
        sb.AppendLine("MIME-Version: 1.0")
        sb.AppendLine("Content-Type: multipart/mixed; boundary=""" & grenze & """")
        sb.AppendLine()
        sb.AppendLine("--" & grenze)
        sb.AppendLine("Content-Type: text/plain; charset=utf-8")
        sb.AppendLine("Content-Transfer-Encoding: base64")
        sb.AppendLine()
        ' The body and the attachments are all base64, so writing the file as ASCII loses no
        ' character.
        sb.AppendLine(Convert.ToBase64String(Encoding.UTF8.GetBytes(text), Base64FormattingOptions.InsertLineBreaks))
        For Each datei As String In lstAnhaenge
            sb.AppendLine("--" & grenze)
            sb.AppendLine("Content-Type: application/octet-stream; name=""" & Path.GetFileName(datei) & """")
            sb.AppendLine("Content-Transfer-Encoding: base64")
            sb.AppendLine("Content-Disposition: attachment; filename=""" & Path.GetFileName(datei) & """")
            sb.AppendLine()
            sb.AppendLine(Convert.ToBase64String(File.ReadAllBytes(datei), Base64FormattingOptions.InsertLineBreaks))
        Next
        ' The boundary with a trailing "--" closes the multipart body.
        sb.AppendLine("--" & grenze & "--")
        File.WriteAllText(pfad, sb.ToString, Encoding.ASCII)
        ' Process.Start with a file path opens the file with the program associated with its type.
        Process.Start(pfad)
    End Sub

End Class
