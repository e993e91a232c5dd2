' STAND-IN: the MAPI session and messages controls (MSMAPI32.ocx), with only the members that
' the project calls. No mail system stands behind them: a session is a number handed out at
' sign-on, and a message that is sent is filed as a text file in the folder
' %LOCALAPPDATA%\MAPI\Gesendet (with the send dialog, in %LOCALAPPDATA%\MAPI\Entwürfe, where the
' user would finish it).
Imports System.IO

Namespace Global.MSMAPI

    Public Class MAPISession
        Private Shared s_LetzteSession As Integer

        Public Property SessionID As Integer

        Public Sub SignOn()
            s_LetzteSession += 1
            SessionID = s_LetzteSession
        End Sub

        Public Sub SignOff()
            SessionID = 0
        End Sub
    End Class

    Public Class MAPIMessages
        Friend Shared ReadOnly Property Root As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "MAPI")

        Public Property SessionID As Integer
        Public Property RecipAddress As String = ""
        Public Property MsgSubject As String = ""
        Public Property MsgNoteText As String = ""
        Public Property AttachmentPathName As String = ""
        Private m_Composed As Boolean

        ''' <summary>Starts a new message in the compose buffer.</summary>
        Public Sub Compose()
            If SessionID = 0 Then Throw New InvalidOperationException("MAPI: keine Sitzung angemeldet")
            RecipAddress = "" : MsgSubject = "" : MsgNoteText = "" : AttachmentPathName = ""
            m_Composed = True
        End Sub

        ''' <summary>An address needs an @; a bare name can't be found without an address book.</summary>
        Public Sub ResolveName()
            If Not RecipAddress.Contains("@") Then Throw New ArgumentException("MAPI: Empfänger '" & RecipAddress & "' unbekannt")
        End Sub

        Public Sub Send(ByVal DialogAnzeigen As Boolean)
            If SessionID = 0 OrElse Not m_Composed Then Throw New InvalidOperationException("MAPI: keine Nachricht erstellt")
            If AttachmentPathName <> "" AndAlso Not File.Exists(AttachmentPathName) Then Throw New FileNotFoundException("MAPI: Anlage fehlt", AttachmentPathName)
            Dim dir As String = Path.Combine(Root, If(DialogAnzeigen, "Entwürfe", "Gesendet"))
            Directory.CreateDirectory(dir)
            File.WriteAllText(Path.Combine(dir, Guid.NewGuid().ToString("N") & ".txt"),
                              "To: " & RecipAddress & vbCrLf & "Subject: " & MsgSubject & vbCrLf & "Attachments: " & AttachmentPathName & vbCrLf & vbCrLf & MsgNoteText)
            m_Composed = False
        End Sub
    End Class

End Namespace
