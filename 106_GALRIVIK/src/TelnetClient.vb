' Wraps one TCP socket for a line-based text session with a server. Connect opens it with a
' two-second timeout and drains the greeting. SendCommand sends one CRLF-terminated ASCII line and
' returns the first non-blank reply, and disconnect ends the session. Connect must succeed before
' SendCommand or disconnect; until then the socket field is Nothing, which SendCommand turns into
' "-1" and disconnect into an info-bar message.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class TelnetClient
    Private Telnet As Socket

    Public Function Connect(ByVal IP As String, ByVal Port As Integer) As Boolean
        Dim ReceiveData(255) As Byte
        Dim ReceiveStr As String = Nothing
        Dim returncode As Integer = 0

        ' IPAddress.Parse runs before the Try, so a malformed address throws to the caller instead
        ' of returning False.
        Dim RemoteEndPoint As IPEndPoint = New IPEndPoint(IPAddress.Parse(IP), Port)
        Try
            Telnet = New Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
            Dim result As IAsyncResult = Telnet.BeginConnect(RemoteEndPoint, Nothing, Nothing)

            Dim success As Boolean = result.AsyncWaitHandle.WaitOne(2000, True)


            If Not success And Not Telnet.Connected Then
                MainForm.SetInfoLeiste("Verbindung für die Umbreit OLA konnte nicht aufgebaut werden Der Server reagiert nicht. Bitte informieren Sie den dordeRel Support.", HinweisTyp.Bad)
                Return False

            Else
                If Telnet.Connected Then
                    Do
                        ' Reads in 256-byte chunks and continues only while a chunk fills the
                        ' buffer, so the first shorter read ends the greeting.
                        returncode = Telnet.Receive(ReceiveData, ReceiveData.Length, 0)
                        ReceiveStr += Encoding.ASCII.GetString(ReceiveData, 0, returncode)
                    Loop While returncode = 256
                End If
            End If
            Threading.Thread.Sleep(300)
            Return True
        Catch ex As Exception
            MainForm.SetInfoLeiste("Verbindung für die Umbreit OLA konnte nicht aufgebaut werden. Bitte informieren Sie den dordeRel Support.", HinweisTyp.Bad)
            Return False
        End Try
    End Function

    Public Function SendCommand(ByVal Command As String) As String
        Dim SendString As Byte() = Encoding.ASCII.GetBytes(Command & vbCrLf)
        Dim ReceiveData(255) As Byte
        Dim ReceiveStr As String = String.Empty
        Dim returncode As Integer = 0

        Try
            If Telnet.Connected Then
                Telnet.Send(SendString, SendString.Length, 0)
                Dim retry As Integer = 0
                Do
                    Threading.Thread.Sleep(5)
                    ' Each try blocks in Receive; a reply of only CRLF or spaces counts as empty
                    ' and is retried, for at most 101 reads.
                    returncode = Telnet.Receive(ReceiveData, ReceiveData.Length, 0)
                    ReceiveStr = Encoding.ASCII.GetString(ReceiveData, 0, returncode)
                    If Trim(ReceiveStr.Replace(vbCrLf, "")) <> "" Then Exit Do
                    retry += 1
                Loop Until retry > 100

                ' A reply containing "ungueltig" is reported as "-1", the same value returned on
                ' exceptions.
                If ReceiveStr.Contains("ungueltig") Then ReceiveStr = "-1"
            End If
        Catch ex As Exception
            ReceiveStr = "-1"
        End Try
        Return ReceiveStr
    End Function

    Public Sub disconnect()
        Try
            Telnet.Disconnect(False)
        Catch ex As Exception
            MainForm.SetInfoLeiste("Umbreit OLA Verbindung konnte nicht korrekt geschlossen werden. Bitte informieren sie den dordeRel Support", HinweisTyp.Bad)
        End Try
    End Sub
End Class
