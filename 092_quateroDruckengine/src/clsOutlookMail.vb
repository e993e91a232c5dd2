' Drives Outlook through late-bound COM. StartEMailProg must run first because it creates the
' shared objSession, which CreateMailObject uses to make a new mail item. The item gets its
' recipient, subject and attachments there, while the text is held in a MailObjekt wrapper.
' EditMailObject and SendMailObject then put that text in front of the item's body, and either
' show the item or send it.
Option Compare Text
Public Class clsOutlookMail
    Inherits clsBaseMailEmpfänger

    Private Class MailObjekt
        Public Property OutlookMessage

        Public Property MailText As String
    End Class

    Public Overrides Function Bezeichnung() As String
        Return "Outlook - Direktzugriff"
    End Function

    ' Session of the mail object:

    Dim objSession
    Public Overrides Function StartEMailProg() As Boolean

        Try
            objSession = CreateObject("Outlook.Application")
            ' Any failure in starting Outlook or logging on is shown to the user and reported as
            ' False.
            objSession.Session.logon()

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return (False)
        End Try

    End Function

    Public Overrides Function EditMailObject(MailObject As Object) As Boolean

        MailObject.OutlookMessage.Display()

        Try

            ' Errors while setting the body are ignored, so the method reports True once the item
            ' has been displayed.
            MailObject.OutlookMessage.body = MailObject.MailText & MailObject.OutlookMessage.body

        Catch ex As Exception

        End Try

        Return True

    End Function

    Public Overrides Function SendMailObject(MailObject As Object) As Boolean

        MailObject.OutlookMessage.body = MailObject.MailText & MailObject.OutlookMessage.body

        MailObject.OutlookMessage.send()

        Return True

    End Function


    Public Overrides Function CreateMailObject(Betreff As String, MailEmpfänger As String(), MailCC() As String, MailBCC() As String, MailText As String, Attach() As String) As Object

        Dim objMail As New MailObjekt

        objMail.OutlookMessage = objSession.CreateItem(0)

        With objMail.OutlookMessage

            If Not IsNothing(MailEmpfänger) Then
                .To = MailEmpfänger(0)  'sollte entweder nur einer sein oder ein Fehler vom Programmierer selbst
            End If

            .Subject = Betreff

            'Sende Attachments ...
            Dim Att As String
            ' Attach must have at least one element; when the first one is empty, no attachments
            ' are added at all.
            If Attach(0) <> "" Then
                For Each Att In Attach
                    If Att <> "" Then .Attachments.Add(Att)
                Next
            End If

            'MailText zwischenspeichern
            objMail.MailText = MailText

        End With

        Return objMail

    End Function

End Class
