' STAND-IN: the mail part of combit List & Label 25 (a report renderer that can't be had here),
' with only the members the code calls. A MailJob is no MAPI or SMTP client: Send writes the
' message as an .eml file into %TEMP%\MailJob\, where a mail program can open or send it. The
' configuration dialog has nothing to configure and shows nothing.
Imports System.IO
Imports System.Net.Mail

Namespace Global.combit.ListLabel25

    Public Class MailJob
        Public Property Provider As String
        Public Property Subject As String
        Public Property [To] As String
        Public Property CC As String
        Public Property BCC As String
        Public Property Body As String
        Public Property BodyRtf As String
        Public Property ShowDialog As Boolean
        Public ReadOnly Property AttachmentList As New List(Of String)

        Public Sub Send()
            Using msg As New MailMessage()
                msg.From = New MailAddress("quatero@localhost")
                For Each adr In {([To], msg.To), (CC, msg.CC), (BCC, msg.Bcc)}
                    For Each a As String In If(adr.Item1, "").Split(";"c)
                        If a.Trim() <> "" Then adr.Item2.Add(a.Trim())
                    Next
                Next
                msg.Subject = Subject
                msg.Body = If(Body, BodyRtf)
                For Each f As String In AttachmentList
                    If File.Exists(f) Then msg.Attachments.Add(New Attachment(f))
                Next
                Dim dir As String = Path.Combine(Path.GetTempPath(), "MailJob")
                Directory.CreateDirectory(dir)
                Using smtp As New SmtpClient("localhost")
                    smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                    smtp.PickupDirectoryLocation = dir
                    smtp.Send(msg)
                End Using
            End Using
        End Sub
    End Class

    <Flags>
    Public Enum LsMailConfigurationFlags
        PRVPROP_HIDEPROVIDER = 1
        SHOW_PRVPROP_USER = 2
        SHOW_PRVPROP_SMTP = 4
    End Enum

    Public Enum LlLanguage
        LL_LANGUAGE_NOTSET = 0
        German = 1
    End Enum

    Public Class LlCore
        Public Shared Sub LsMailConfigurationDialog(ByVal hWnd As IntPtr, ByVal SubKey As String, ByVal Flags As LsMailConfigurationFlags, ByVal Language As LlLanguage)
        End Sub
    End Class

End Namespace
