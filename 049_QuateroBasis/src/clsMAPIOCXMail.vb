' Passes every mail step to a late-bound COM object, which Option Strict Off allows.
' StartEMailProg creates that object from its ProgID and must run first, because until then the
' other calls find objOCX still Nothing.
Option Strict Off
Public Class clsMAPIOCXMail

  Inherits clsBaseMailEmpfänger

  ''' <summary>
  ''' Das Interface-Objekt
  ''' </summary>
  ''' <remarks></remarks>
  Dim objOCX As Object

  Public Overrides Function Bezeichnung() As String
    Return "MAPI über OCX"
  End Function

  Public Overrides Function CreateMailObject(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailCC() As String, ByVal MailBCC() As String, ByVal MailText As String, ByVal Attach() As String) As Object

    Return objOCX.CreateMailObject(Betreff, MailEmpfänger, MailCC, MailBCC, MailText, Attach)

  End Function


  Public Overrides Function EditMailObject(ByVal MailObject As Object) As Boolean
    Return objOCX.EditMailObject(MailObject)
  End Function

  Public Overrides Function SendMailObject(ByVal MailObject As Object) As Boolean
    Return objOCX.SendMailObject(MailObject)
  End Function

  ''' <summary>
  ''' Start MAil Prog
  ''' </summary>
  ''' <returns></returns>
  Public Overrides Function StartEMailProg() As Boolean
    ' Each call creates a new COM instance and replaces the earlier one without ending it.
    objOCX = CreateObject("rallaFen.clsMAPIMail")
    Return objOCX.StartEMailProg()

  End Function

  Public Overrides Sub EndEMailProg()
    objOCX.EndEMailProg()
  End Sub

End Class
