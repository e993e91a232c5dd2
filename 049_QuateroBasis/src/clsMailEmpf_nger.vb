''' <summary>
''' Defines the abstract steps a mail provider implements and two template operations built on them.
''' SendMail and EditMail each call StartEMailProg, pass the result of CreateMailObject to
''' SendMailObject or EditMailObject, and finish with EndEMailProg, which does nothing unless a
''' subclass overrides it. Subclasses therefore receive these calls in that fixed order.
''' </summary>
Public MustInherit Class clsBaseMailEmpfänger
  ''' <summary>
  ''' Der Name der Mail-Provider
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public MustOverride Function Bezeichnung() As String
  ''' <summary>
  ''' Mail in Maildurchbruch anzeigen
  ''' </summary>
  ''' <param name="MailObject"></param>
  ''' <returns></returns>
  Public MustOverride Function EditMailObject(ByVal MailObject As Object) As Boolean

  ''' <summary>
  ''' Mail senden
  ''' </summary>
  ''' <param name="MailObject"></param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public MustOverride Function SendMailObject(ByVal MailObject As Object) As Boolean

  Public MustOverride Function CreateMailObject(ByVal Betreff As String,
                                                ByVal MailEmpfänger() As String,
                                                ByVal MailCC() As String,
                                                ByVal MailBCC() As String,
                                                ByVal MailText As String,
                                                ByVal Attach() As String) As Object
  ''' <summary>
  ''' Macht alles;-)
  ''' </summary>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public MustOverride Function StartEMailProg() As Boolean
  ''' <summary>
  ''' Falls EMail - Programm geschlossen werden muss, zum Beispiel Start-/Stop-Mechanismus, etc.
  ''' </summary>
  ''' <remarks></remarks>
  Public Overridable Sub EndEMailProg()

  End Sub


  Public Overridable Function SendMail(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailText As String) As Object
    ' Fills CC, BCC and the attachments with one-element {""} arrays rather than empty ones, so
    ' implementations see a single empty string in each.
    Return SendMail(Betreff, MailEmpfänger, {""}, {""}, MailText, {""})
  End Function
  Public Overridable Function SendMail(ByVal Betreff As String,
                                       ByVal MailEmpfänger() As String,
                                       ByVal MailCC() As String,
                                       ByVal MailBCC() As String,
                                       ByVal MailText As String,
                                       ByVal Attach() As String) As Object


    If StartEMailProg() Then
      ' The Boolean from SendMailObject is discarded: True is returned, boxed as Object, whenever
      ' StartEMailProg succeeded.
      SendMailObject(CreateMailObject(Betreff, MailEmpfänger, MailCC, MailBCC, MailText, Attach))
      ' Skipped if creating or sending throws, because there is no Try/Finally.
      EndEMailProg()
      Return True
    Else
      Return False
    End If


  End Function

  Public Overridable Function EditMail(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailText As String) As Object
    ' Uses the same {""} defaults as the short SendMail overload.
    Return EditMail(Betreff, MailEmpfänger, {""}, {""}, MailText, {""})
  End Function
  Public Overridable Function EditMail(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailCC() As String, ByVal MailBCC() As String, ByVal MailText As String, ByVal Attach() As String) As Object

    If StartEMailProg() Then
      ' As in SendMail, only the outcome of StartEMailProg decides the return value.
      EditMailObject(CreateMailObject(Betreff, MailEmpfänger, MailCC, MailBCC, MailText, Attach))
      EndEMailProg()
      Return True
    Else
      Return False
    End If

  End Function

End Class
