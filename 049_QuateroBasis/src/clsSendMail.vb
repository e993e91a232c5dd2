' Picks one mail client from a bit set stored in the registry and forwards every mail call to it.
' Also provides a Thunderbird client that hands a mail to Thunderbird's compose window through its
' command line. The bits are 1 for MAPI, 4 for Outlook, 16 for Thunderbird and 32 for Combit. The
' constructor reads them, and eMailOptionenLaden fills in a missing setting and creates the
' matching client. Callers then use StartEMailProg, CreateMailObject and EditMailObject or
' SendMailObject on this object as on a single client.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben

Public Class EvrovanSendMail
    Inherits clsBaseMailEmpfänger

    Private objAktMailClient As clsBaseMailEmpfänger
    ''' <summary>
    ''' Holds -1 when no setting was read; with all bits set, every MailUeber property would then
    ''' read True.
    ''' </summary>
    Private intMailÜber As Integer
    Public Property MailUeberMAPI As Boolean
        Set(ByVal Value As Boolean)
            ' A bit is only cleared when it is set; &HFFFFFFFE is -2, which masks out bit 1 alone,
            ' so 5 (MAPI and Outlook) becomes 4.
            If Value Then
                intMailÜber = intMailÜber Or 1
            ElseIf MailUeberMAPI Then
                intMailÜber = intMailÜber And &HFFFFFFFE
            End If
        End Set
        Get
            Return (intMailÜber And 1) = 1
        End Get
    End Property
    Public Property MailUeberOutlook As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                intMailÜber = intMailÜber Or 4
            ElseIf MailUeberOutlook Then
                intMailÜber = intMailÜber And Not 4
            End If
        End Set
        Get
            Return (intMailÜber And 4) = 4
        End Get
    End Property
    Public Property MailUeberThunderbird As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                intMailÜber = intMailÜber Or 16
            ElseIf MailUeberThunderbird Then
                intMailÜber = intMailÜber And Not 16
            End If
        End Set
        Get
            Return (intMailÜber And 16) = 16
        End Get
    End Property

    Public Property MailUeberCombit As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                intMailÜber = intMailÜber Or 32
            ElseIf MailUeberCombit Then
                intMailÜber = intMailÜber And Not 32
            End If
        End Set
        Get
            Return (intMailÜber And 32) = 32
        End Get
    End Property

    ''' <summary>
    ''' Filled only when eMailOptionenLaden has to load the setting; clsThunderbirdMail reads the
    ''' path from the registry itself.
    ''' </summary>
    Public Property ThunderbirdExe As String

    Public Sub eMailOptionenLaden()

        ' Runs only when the constructor found no setting, since the constructor already stored
        ' the registry value here.
        If intMailÜber = -1 Then
            intMailÜber = Quatero.Basis.Registry.RegistryInt.GetSetting(RegistrySection.Drucknstellungen, "MailÜber", -1)
            If intMailÜber < 0 Then
                ' Falls back to the "quatero"/"Druckengine" GetSetting store, where the default 1
                ' means MAPI. The result is copied into the settings section, so the next read
                ' finds it there.
                intMailÜber = Val(GetSetting("quatero", "Druckengine", "MailÜber", 1))
                RegistryInt.SaveSetting(RegistrySection.Drucknstellungen, "MailÜber", intMailÜber)
            End If
            ThunderbirdExe = RegistryStr.GetSetting(RegistrySection.Drucknstellungen, "ThunderbirdEXE")

        End If

        ' If several bits are set, the first match in this order wins: MAPI, Outlook, Thunderbird,
        ' Combit. With none set, MAPI is used.
        If MailUeberMAPI Then
            objAktMailClient = New clsMAPIOCXMail
        ElseIf MailUeberOutlook Then
            objAktMailClient = New clsOutlookMail
        ElseIf MailUeberThunderbird Then
            objAktMailClient = New clsThunderbirdMail
        ElseIf MailUeberCombit Then
            objAktMailClient = New clsCombitMail
        Else
            objAktMailClient = New clsMAPIOCXMail
        End If
    End Sub

    Private Sub eMailOptionenSpeichern()
        Dim lngAuswahl As Integer

        lngAuswahl = Math.Abs(Val(Me.MailUeberMAPI)) + Math.Abs(Val(Me.MailUeberOutlook)) * 4 + Math.Abs(Val(Me.MailUeberThunderbird)) * 16
        RegistryInt.SaveSetting(RegistrySection.Drucknstellungen, "MailÜber", lngAuswahl)
        RegistryStr.SaveSetting(RegistrySection.Drucknstellungen, "ThunderbirdEXE", Me.ThunderbirdExe)
    End Sub
    ''' <summary>
    ''' Each override forwards to the client chosen in eMailOptionenLaden.
    ''' </summary>
    Public Overrides Function Bezeichnung() As String
        Return objAktMailClient.Bezeichnung
    End Function

    Public Overrides Function CreateMailObject(ByVal Betreff As String, ByVal MailEmpfänger As String(), ByVal MailCC As String(), ByVal MailBCC As String(), ByVal MailText As String, ByVal Attach As String()) As Object
        Return objAktMailClient.CreateMailObject(Betreff, MailEmpfänger, MailCC, MailBCC, MailText, Attach)
    End Function

    Public Overrides Function EditMailObject(ByVal MailObject As Object) As Boolean
        Return objAktMailClient.EditMailObject(MailObject)
    End Function

    Public Overrides Function SendMailObject(ByVal MailObject As Object) As Boolean
        Return objAktMailClient.SendMailObject(MailObject)
    End Function

    Public Overrides Function StartEMailProg() As Boolean
        Return objAktMailClient.StartEMailProg
    End Function
    Public Sub New()
        MyBase.New()
        intMailÜber = RegistryInt.GetSetting(RegistrySection.Drucknstellungen, "MailÜber", -1)
        eMailOptionenLaden()
    End Sub


End Class

''' <summary>
''' Nothing is prepared in advance; each edit or send opens a new compose window, so StartEMailProg
''' just returns True.
''' </summary>
Public Class clsThunderbirdMail
    Inherits clsBaseMailEmpfänger

    Public Overrides Function Bezeichnung() As String
        Return "Thunderbird"
    End Function

    ''' <summary>
    ''' Only stores the fields. EditMailObject and SendMailObject both open the compose window,
    ''' where the user edits and sends.
    ''' </summary>
    Public Overrides Function CreateMailObject(ByVal Betreff As String, ByVal MailEmpfänger() As String, ByVal MailCC() As String, ByVal MailBCC() As String, ByVal MailText As String, ByVal Attach() As String) As Object
        Dim objMail As New MailDaten

        With objMail
            .strBetreff = Betreff
            .strMailEmpfänger = MailEmpfänger
            .strMailCC = MailCC
            .strMailBCC = MailBCC
            .strMailText = MailText
            .strAttach = Attach
        End With

        Return objMail

    End Function

    Public Overrides Function EditMailObject(ByVal MailObject As Object) As Boolean
        With CType(MailObject, MailDaten)
            Return SendeMail_Thunderbird(.strBetreff, .strMailEmpfänger, .strMailCC, .strMailBCC, .strMailText, .strAttach)
        End With
    End Function

    Public Overrides Function SendMailObject(ByVal MailObject As Object) As Boolean

        With CType(MailObject, MailDaten)
            Return SendeMail_Thunderbird(.strBetreff, .strMailEmpfänger, .strMailCC, .strMailBCC, .strMailText, .strAttach)
        End With
    End Function

    Public Overrides Function StartEMailProg() As Boolean
        Return True
    End Function

    Public Class MailDaten
        Public strBetreff As String
        Public strMailEmpfänger As String()
        Public strMailCC As String()
        Public strMailBCC As String()
        Public strMailText As String
        Public strAttach As String()
    End Class

    ''' <summary>
    ''' Returns True once the process is launched, without waiting for Thunderbird. Any runtime
    ''' error jumps to ERR_VERARBEITUNG, which shows the error and returns False.
    ''' </summary>
    Public Function SendeMail_Thunderbird(Betreff As String, MailEmpfänger As String(), MailCC As String(), MailBCC() As String, MailText As String, Attach As String()) As Boolean
        'Vorsicht Anlagen dürfen keine Leer- oder Sonderzeichen enthalten

        Dim strCmdLine As String
        Dim objReg As New RegistryStr
        Dim strThunderbirdEXE As String
        Dim strMessage As String = ""

        ' Datei senden
        On Error GoTo ERR_VERARBEITUNG
        'Der Pfad zur Excution wird nur bei der ersten Installation eingegeben
        '"C:\Program Files\Mozilla Thunderbird 3.1.5\thunderbird.exe"
        strThunderbirdEXE = RegistryStr.GetSetting(RegistrySection.Drucknstellungen, "ThunderbirdEXE")
        If strThunderbirdEXE = "" Then
            EvrovanMsgBox.Show("In den Vorgaben fehlt die Konfiguration des Thunderbird Programmpfads. Email senden wird abgebrochen.", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureCritical)
            Return False
        End If
        ' Quoting keeps a path with spaces as one token for Shell.
        strThunderbirdEXE = """" & strThunderbirdEXE & """"
        'Mehrere Adressatben müssen durch Komata getrennt sein.
        If Not MailEmpfänger Is Nothing Then
            For Each strMail In MailEmpfänger
                strMessage = strMessage & strMail + ","
            Next
        End If

        ' Drops the trailing comma: {"a@x", "b@y"} gives "a@x,b@y".
        If strMessage.Length > 0 Then strMessage = Left(strMessage, strMessage.Length - 1)

        ' The compose options are wrapped in double quotes, so quotes are removed from the
        ' recipients, subject, body and attachment, for example "path" -compose
        ' "to='a@x',subject='Hi',body='Text'". CC and BCC are not passed.
        strCmdLine = strThunderbirdEXE + " -compose " & Chr(34) & "to='" & Replace(strMessage, Chr(34), "") & "',subject='" & Replace(Betreff, Chr(34), "") & "',body='" & Replace(MailText, Chr(34), "") & "'"
        ' Attach needs at least one element; only its first entry is passed.
        If Attach(0) <> "" Then
            'Mehrere anlagen müssen durch Komata getrennt sein.
            strCmdLine = strCmdLine + ",attachment='" + Replace(Attach(0), Chr(34), "") & "'" & Chr(34)
        Else
            strCmdLine = strCmdLine + Chr(34)
        End If
        Shell(strCmdLine, AppWinStyle.NormalFocus)

        Return True

ERR_VERARBEITUNG:
        SendeMail_Thunderbird = False
        MsgBox("Fehler beim senden via Thunderbird: " + Err.Description())
    End Function
End Class
