' Defines an abstract mail contract and a MAPI implementation that drives a late-bound COM object.
' The base class fixes the call order: start the mail program, build a mail object from subject,
' recipients, CC, BCC, text and attachments, then send it or open it for editing, then end the
' program. The subclass forwards each step to a COM object held in a field, which StartEMailProg
' creates.
Option Compare Text

Public MustInherit Class clsBaseMailEmpfänger

    Public MustOverride Function Bezeichnung() As String

    Public MustOverride Function EditMailObject(ByVal MailObject As Object) As Boolean
    Public MustOverride Function SendMailObject(ByVal MailObject As Object) As Boolean
    Public MustOverride Function CreateMailObject(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailCC() As String, ByVal MailBCC() As String, ByVal MailText As String, ByVal Attach() As String) As Object

    ''' <summary>
    ''' Fills CC, BCC and attachments with one-element arrays holding an empty string, not empty
    ''' arrays, before delegating to the full overload.
    ''' </summary>
    Public Overridable Function SendMail(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailText As String) As Object
        Return SendMail(Betreff, MailEmpfänger, {""}, {""}, MailText, {""})
    End Function
    ''' <summary>
    ''' Returns True once StartEMailProg succeeds, whatever SendMailObject reports, because that
    ''' result is not kept. When StartEMailProg returns False, no mail object is built and
    ''' EndEMailProg is not called.
    ''' </summary>
    Public Overridable Function SendMail(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailCC() As String, ByVal MailBCC() As String, ByVal MailText As String, ByVal Attach() As String) As Object
        If StartEMailProg() Then
            SendMailObject(CreateMailObject(Betreff, MailEmpfänger, MailCC, MailBCC, MailText, Attach))

            EndEMailProg()
            Return True
        End If
        Return False
    End Function
    Public Overridable Function EditMail(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailText As String) As Object
        Return EditMail(Betreff, MailEmpfänger, {""}, {""}, MailText, {""})
    End Function
    ''' <summary>
    ''' Follows the same flow as SendMail but hands the built object to EditMailObject.
    ''' </summary>
    Public Overridable Function EditMail(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailCC() As String, ByVal MailBCC() As String, ByVal MailText As String, ByVal Attach() As String) As Object
        If StartEMailProg() Then
            EditMailObject(CreateMailObject(Betreff, MailEmpfänger, MailCC, MailBCC, MailText, Attach))

            EndEMailProg()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Empty by default, so subclasses without teardown need not override it.
    ''' </summary>
    Public Overridable Sub EndEMailProg()

    End Sub
    Public MustOverride Function StartEMailProg() As Boolean
End Class


Public Class clsMAPIOCXMail
    Inherits clsBaseMailEmpfänger

    ''' <summary>
    ''' Assigned only in StartEMailProg, so every other override needs that call to have run first.
    ''' </summary>
    Private objOCX As Object

    Public Overrides Function Bezeichnung() As String
        Return "MAPI über OCX"
    End Function

    Public Overrides Function CreateMailObject(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailCC() As String, ByVal MailBCC() As String, ByVal MailText As String, ByVal Attach() As String) As Object
        Return objOCX.CreateMailObject(Betreff, MailEmpfänger, MailCC, MailBCC, MailText, Attach)
    End Function

    Public Overrides Function EditMailObject(ByVal MailObject As Object) As Boolean
        Return CBool(objOCX.EditMailObject(MailObject))
    End Function

    Public Overrides Function SendMailObject(ByVal MailObject As Object) As Boolean
        Return CBool(objOCX.SendMailObject(MailObject))
    End Function

    Public Overrides Function StartEMailProg() As Boolean
        ' Creates a new COM instance by its ProgID on each start, replacing any earlier one.
        objOCX = CreateObject("rallaFen.clsMAPIMail")
        Return CBool(objOCX.StartEMailProg)
    End Function

    Public Overrides Sub EndEMailProg()
        objOCX.EndEMailProg()
    End Sub

End Class
