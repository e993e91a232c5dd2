' Hands mail to Thunderbird by launching its compose window from the command line rather than
' sending it directly. CreateMailObject only stores the arguments in a MailDaten record.
' EditMailObject and SendMailObject both unpack that record and call SendeMail_Thunderbird, so
' editing and sending behave the same. SendeMail_Thunderbird reads the program path from the
' registry settings, builds one -compose argument from recipients, subject, text and the first
' attachment, and starts the process with Shell. StartEMailProg does nothing because each send
' starts its own process.
Option Compare Text
Imports Quatero.Basis.Forms
Public Class clsThunderbirdMail
    Inherits clsBaseMailEmpfänger

    Public Class MailDaten
        Public strBetreff As String
        Public strMailEmpfänger() As String
        Public strMailCC() As String
        Public strMailBCC() As String
        Public strMailText As String
        Public strAttach() As String
    End Class

    Public Overrides Function Bezeichnung() As String
        Return "Thunderbird"
    End Function

    Public Overrides Function CreateMailObject(Betreff As String, MailEmpfänger As String(), MailCC() As String, MailBCC() As String, MailText As String, Attach() As String) As Object
        'kann nur das Aussehen des Text eingesehen werden un NICHT der Attachments
        'wie wenn sie es nachträglich starten.
        'Außerdem wird im EditMailObject ein neues Fenster geöffnet.
        Dim MailDs As New MailDaten
        With MailDs
            .strBetreff = Betreff
            .strMailEmpfänger = MailEmpfänger
            .strMailCC = MailCC
            .strMailBCC = MailBCC
            .strMailText = MailText
            .strAttach = Attach
        End With

        Return MailDs

    End Function

    Public Overrides Function EditMailObject(MailObject As Object) As Boolean
        'kann nur das Aussehen des Text eingesehen werden un NICHT der Attachments
        'wie wenn sie es nachträglich starten.
        'Außerdem wird im EditMailObject ein neues Fenster geöffnet.
        Dim MailDs As MailDaten
        MailDs = DirectCast(MailObject, MailDaten)
        With MailDs
            Return SendeMail_Thunderbird(.strBetreff, .strMailEmpfänger, .strMailCC, .strMailBCC, .strMailText, .strAttach)
        End With
    End Function

    Public Overrides Function SendMailObject(MailObject As Object) As Boolean
        Dim MailDs As MailDaten
        MailDs = DirectCast(MailObject, MailDaten)
        With MailDs
            Return SendeMail_Thunderbird(.strBetreff, .strMailEmpfänger, .strMailCC, .strMailBCC, .strMailText, .strAttach)
        End With
    End Function

    Public Overrides Function StartEMailProg() As Boolean
        Return True
    End Function

    Public Function SendeMail_Thunderbird(Betreff As String, MailEmpfänger As String(), MailCC() As String, MailBCC() As String, MailText As String, Attach() As String) As Boolean

        Dim Empfänger As String = ""
        Dim EMailString As String

        Dim Reg1 As Quatero.Basis.Registry.RegistryStr
        Reg1 = New Quatero.Basis.Registry.RegistryStr

        Dim strRet As String
        ' Any error up to the Shell call jumps to L0, including a Nothing recipient array or an
        ' empty Attach array.
        On Error GoTo L0
        strRet = Reg1.GetSetting("ThunderbirdPath", "")

        If (strRet = "") Then
            'nicht da!
            EvrovanMsgBox.Show("In den Vorgaben fehlt die Konfiguration des Thunderbird Programmpfads. Email senden wird abgebrochen.", EvrovanMsgBoxStyle.PictureCritical)
            Return (False)
        End If

        ' Quotes the path so that a program path containing spaces stays one token.
        strRet = Chr(34) & strRet & Chr(34)

        '--------------------------------------------
        'Empfänger-String aufbauen
        For Each EMp In MailEmpfänger
            Empfänger = Empfänger & EMp & ","
        Next
        If Empfänger.Length > 0 Then
            Empfänger = Microsoft.VisualBasic.Left$(Empfänger, Empfänger.Length - 1)
        End If
        '--------------------------------------------
        EMailString = strRet & " -compose " & Chr(34) & "to='" & Replace(Empfänger, Chr(34), "'") & "',subject='" & Replace(Betreff, Chr(34), "'") & "',body='" & Replace(MailText, Chr(34), "'")
        If (Attach(0) <> "") Then
            EMailString = EMailString & "',attachment='" & Replace(Attach(0), Chr(34), "'") & "'" & Chr(34) & ""
        Else
            EMailString = EMailString & Chr(34) & ""
        End If

        Dim TaskID As Double
        ' Shell returns once the process starts, so True means the compose window was launched,
        ' not that the mail was sent.
        TaskID = Shell(EMailString, vbNormalFocus)
        Return (True)

' Error exit: reports False and shows the error text.
L0:
        SendeMail_Thunderbird = False
        MsgBox("Fehler beim senden via Thunderbird: " & Err.Description)
    End Function


End Class
