' Sends or shows e-mail through a combit List & Label MailJob, filling in the create, send and
' edit steps of the base mail class. CreateMailObject loads one MailJob kept in a field, and
' EditMailObject and SendMailObject then send that same field, with or without the mail dialog, so
' CreateMailObject must run first. StartEMailProg replaces the field with a new job.
Imports combit.ListLabel25
Imports Quatero.Basis.Datentypen.UtilString
Public Class clsCombitMail
  Inherits clsBaseMailEmpfänger

  ''' <summary>
  ''' The one job that every method shares: StartEMailProg replaces it and CreateMailObject reuses
  ''' it.
  ''' </summary>
  Dim objCMMail As MailJob

  Dim objListeMailProvider As List(Of MailProvider)

  Public ReadOnly Property ListeMailProvider() As List(Of MailProvider)
    Get
      ' Built once per instance on first read. The keys are provider names such as the XMAPI
      ' string that CreateMailObject assigns.
      If objListeMailProvider Is Nothing Then
        objListeMailProvider = New List(Of MailProvider)
        objListeMailProvider.Add(New MailProvider("SMAPI", "Simple MAPI"))
        objListeMailProvider.Add(New MailProvider("XMAPI", "Extended MAPI"))
        objListeMailProvider.Add(New MailProvider("MSMAPI", "System -MAPI(Standard MAPI-Client wird verwendet)"))
        objListeMailProvider.Add(New MailProvider("SMTP", "SMTP - Versand(Verbindungsdaten siehe AdditionalOptions)"))
      End If
      Return objListeMailProvider
    End Get
  End Property

  Public Class MailProvider
    Property Key As String
    Property Beschreibung As String
    Public Sub New(ByVal AKey As String, ByVal ABeschreibung As String)
      Key = AKey
      Beschreibung = ABeschreibung
    End Sub

  End Class


  ''' <summary>
  ''' Link zur COmbitMail zum Einstellen der Props
  ''' </summary>
  ''' <param name="hWnd"></param>
  ''' <remarks></remarks>
  Public Shared Sub StartConfigCombitMail(ByVal hWnd As IntPtr)
    Try

      ' Opens the combit mail settings dialog owned by hWnd, passing
      ' Registry.RegistryStr.RegistryFirma. Any exception is swallowed, so the caller gets no
      ' failure signal.
      LlCore.LsMailConfigurationDialog(hWnd, Registry.RegistryStr.RegistryFirma,
                                       LsMailConfigurationFlags.PRVPROP_HIDEPROVIDER _
                                       Or LsMailConfigurationFlags.SHOW_PRVPROP_USER _
                                       Or LsMailConfigurationFlags.SHOW_PRVPROP_SMTP _
                                       , LlLanguage.LL_LANGUAGE_NOTSET)
    Catch ex As Exception


    End Try

  End Sub
  Public Overrides Function Bezeichnung() As String
    Return "combit - Mail"
  End Function


  Public Overrides Function CreateMailObject(ByVal Betreff As String,
                                             ByVal MailEmpfänger() As String,
                                             ByVal MailCC() As String,
                                             ByVal MailBCC() As String,
                                             ByVal MailText As String,
                                             ByVal Attach() As String) As Object

    Dim strHelp As String = ""

    ' XMAPI is set only when no job exists yet, so a job created by StartEMailProg keeps its
    ' default provider.
    If objCMMail Is Nothing Then
      objCMMail = New MailJob
      objCMMail.Provider = "XMAPI"

    End If
    objCMMail.Subject = Betreff

    strHelp = ""
    ' Joins the addresses with semicolons, then trims the last one: {"a","b"} gives "a;b;" and
    ' then "a;b".
    For Each strH As String In MailEmpfänger
      strHelp = strHelp & strH & ";"
    Next
    If strHelp <> "" Then
      objCMMail.To = Left(strHelp, Len(strHelp) - 1)
      strHelp = ""
    End If

    ' The {""} arrays passed by the short overloads give ";", which trims to an empty CC field.
    For Each strH As String In MailCC
      strHelp = strHelp & strH & ";"
    Next
    If strHelp <> "" Then
      objCMMail.CC = Left(strHelp, Len(strHelp) - 1)
      strHelp = ""
    End If

    For Each strH As String In MailBCC
      strHelp = strHelp & strH & ";"
    Next
    If strHelp <> "" Then
      objCMMail.BCC = Left(strHelp, Len(strHelp) - 1)
      strHelp = ""
    End If

    If IsRTFText(MailText) Then
      objCMMail.BodyRtf = MailText
    Else
      objCMMail.Body = MailText
    End If

    ' Each path is added to the job's AttachmentList, and nothing here clears entries left by an
    ' earlier call on a reused job.
    For Each strAtt As String In Attach
      objCMMail.AttachmentList.Add(strAtt)
    Next

    Return objCMMail

  End Function

  Public Overrides Function EditMailObject(ByVal MailObject As Object) As Boolean
    Try
      ' Sends the field objCMMail with the dialog shown. The MailObject argument is not read, and
      ' any exception returns False.
      objCMMail.ShowDialog = True
      objCMMail.Send()
      Return True
    Catch ex As Exception
      ' Errorhandling
      Return False
    End Try

  End Function

  Public Overrides Function SendMailObject(ByVal MailObject As Object) As Boolean
    Try

      objCMMail.ShowDialog = False
      objCMMail.Send()
      Return True
    Catch ex As Exception
      ' Errorhandling
      Return False
    End Try

  End Function

  Public Overrides Function StartEMailProg() As Boolean
    ' A new job discards any job prepared before, and the Nothing check after New is always true.
    objCMMail = New MailJob

    Return Not objCMMail Is Nothing
  End Function

End Class
