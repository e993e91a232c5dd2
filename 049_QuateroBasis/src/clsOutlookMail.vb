' Sends mail through an Outlook instance driven by late-bound COM. StartEMailProg attaches to a
' running Outlook or starts one and logs on. It must run before CreateMailObject, which uses that
' session. The mail item and its text are kept apart in a MailObjekt, and the text goes in front
' of the existing body only when the item is displayed or sent.
Imports Microsoft.Office.Interop

Public Class clsOutlookMail
    Inherits clsBaseMailEmpfänger

    Private Class MailObjekt
        Public Property OutlookMessage As Object
        Public Property MailText As String
    End Class
    Private objSession As Object
    Public Sub New()
    End Sub

    Public Overrides Function Bezeichnung() As String
        Return "Outlook - Direktzugriff"
    End Function

    Public Overrides Function StartEMailProg() As Boolean
        Try
            Try
                ' GetObject fails when Outlook is not running; the error is ignored so the next
                ' step can start it.
                objSession = GetObject("Outlook.Application")
            Catch ex4 As Exception
            End Try
            Try
                'Outlook ist nicht gestartet
                If objSession Is Nothing Then objSession = CreateObject("Outlook.Application")
            Catch ex As Exception
                MsgBox("Fehler bei Outlook Start: " & ex.Message)
            End Try
            ' If Outlook could not be started the session is still Nothing, so this call throws
            ' and the outer handler returns False.
            objSession.Session.Logon()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function

    Public Overrides Function EditMailObject(ByVal MailObject As Object) As Boolean
        MailObject.OutlookMessage.Display()
        Try
            With MailObject.OutlookMessage
                If .BodyFormat = Outlook.OlBodyFormat.olFormatHTML Then
                    ' Line breaks become <br>, and a leading <br> is added unless the text already
                    ' starts with a line break: "Hallo" CrLf "Gruß" becomes "<br>Hallo<br>Gruß"
                    ' followed by the old HTMLBody.
                    .HTMLBody = IIf(Left(MailObject.MailText, 2) = vbCrLf, "", "<br>") &
                                                            Replace(MailObject.MailText, ControlChars.CrLf, "<br>") & .HTMLBody
                Else
                    .Body = MailObject.MailText & .Body
                End If
            End With
        Catch ex As Exception

        End Try
        ' Errors while adding the text are ignored, so the result is True whenever Display
        ' succeeded.
        Return True
    End Function

    Public Overrides Function SendMailObject(ByVal MailObject As Object) As Boolean
        With MailObject.OutlookMessage
            If .BodyFormat = Outlook.OlBodyFormat.olFormatHTML Then
                .HTMLBody = Replace(MailObject.MailText, ControlChars.CrLf, "<br>") & .HTMLBody
            Else
                .Body = MailObject.MailText & .Body
            End If
        End With
        MailObject.OutlookMessage.send

        Return True
    End Function

    Public Overrides Function CreateMailObject(ByVal Betreff As String, ByVal MailEmpfänger As String(), ByVal MailCC As String(), ByVal MailBCC As String(), ByVal MailText As String, ByVal Attach As String()) As Object
        Dim objMailObject As New MailObjekt
        Dim Entry As String

        ' Item type 0 is the Outlook mail item. Only the first recipient is set as To; CC and BCC
        ' are not applied.
        objMailObject.OutlookMessage = objSession.CreateItem(0)
        With objMailObject.OutlookMessage
            If IsNothing(MailEmpfänger) = False Then .To = MailEmpfänger(0)
            .Subject = Betreff
            ' Attach must hold at least one element; empty entries are skipped.
            If Attach(0) <> "" Then
                For Each Entry In Attach
                    If Entry <> "" Then
                        .Attachments.Add(Entry)
                    End If
                Next
            End If
            objMailObject.MailText = MailText
        End With
        Return objMailObject
    End Function

End Class
