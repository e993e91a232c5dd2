' Drives a shelf-lighting controller over TCP by turning a storage slot code into text commands.
' Regalanfahren first asks GetBefehle for a "go" command built from Lagerfach and the other
' properties, then for a "confirm" command. It hands each command to TCPBefehlAbsetzen, which
' opens its own connection, sends ASCII and reads the reply. The constructor takes server, port
' and debug switch from program-wide defaults, so Lagerfach must be set before Regalanfahren is
' called.
Imports System.Text
Imports System.IO
Imports System.Net.Sockets

Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Utilities
Imports Quatero.Artikel.Suchen

Imports Quatero.Basis
Imports Quatero.Controls


Public Class IntertexRegalSteuern

#Region "Properties"
    Property IPAdresse As String 'Vorgaben Programmweit
    Property Port As String 'Vorgaben Programmweit
    Property Netz As String = "1"  'fest vorgegeben
    Property Maschine As String = "1"  'fest vorgegeben
    Property Terminal As String = "1"  'fest vorgegeben
    Property Lampe_Breite As String = "1"  'von Stellplatz vorgegeben oder fest
    Property Lampe_Tiefe As String = "1"  'von Stellplatt vorgegeben oder fest 
    Property Beschreibung As String = "<Bestellnr>" 'wird auf 40 Zeichen aufgefüllt
    Property Priorität As String = "1"
    Property Lagerfach As String 'typisch ??-??-??-??   Gang=Pos1..2/Lampe_Breite=Pos 3..4/Lampe_Tiefe=Pos5..6/Position=Pos7..8
    ''' <summary>
    ''' When true, message boxes report the built command and each connection step.
    ''' </summary>
    Private iSDebug As Boolean = False
#End Region

#Region "Constructor"
    'Vorbelegung 
    Public Sub New()
        IPAdresse = VorgabenVerwalten.globalVorgaben.IntertexServer
        Port = VorgabenVerwalten.globalVorgaben.IntertexPort
        iSDebug = VorgabenVerwalten.globalVorgaben.IntertexDebugOn
    End Sub

#End Region

#Region "Methods"
    Enum Befehl As Byte
        go = 1
        confirm = 2
    End Enum


    ''' <summary>
    ''' Returns an empty string when Lagerfach is empty or an exception occurs, and Regalanfahren
    ''' treats that as failure. Slot parts are taken by fixed position, so Lagerfach "03050201"
    ''' gives aisle "03", width "05" and depth "02".
    ''' </summary>
    Private Function GetBefehle(toDo As Befehl) As String
        Dim Message As String = ""
        Try
            If IsStringLeer(Lagerfach) Then
                EvrovanMsgBox.Show("Es wurde kein Lagerfach übergeben", 0)
                Return ""
            End If
            'Stellplatz zerlegen
            Dim sGang = Left(Lagerfach, 2)
            Lampe_Breite = Mid(Lagerfach, 3, 2) 'Leer müsste hier schon gelöst sein
            ' Val yields 0 for blank, "00" or non-numeric text, so such slots fall back to lamp 1.
            If Val(Lampe_Breite) = 0 Then
                Lampe_Breite = 1
            End If
            Lampe_Tiefe = Mid(Lagerfach, 5, 2)
            If Val(Lampe_Tiefe) = 0 Then
                Lampe_Tiefe = 1
            End If

            Select Case toDo
                Case Befehl.go
                    Message = "go"
                    Beschreibung = NZ(Beschreibung) & RepeatString(40 - NZ(Beschreibung.Length, 0), ".")
                    ' Val drops leading zeros, and Trim removes the leading space that Str puts
                    ' before positive numbers. With the slot above and default properties, the
                    ' message starts "go|1|1|1|3|5|2|" and then gives the dot-padded description,
                    ' "|1" and two spaces.
                    Message += "|" & NZ(Netz, "1") & "|" & NZ(Maschine, "1") & "|" & NZ(Terminal, "1") & "|" & Str(Val(sGang)).Trim & "|" & Str(Val(Lampe_Breite)).Trim & "|" & Str(Val(Lampe_Tiefe)).Trim & "|" & Beschreibung.Trim & "|" & Priorität + "  "
                Case Befehl.confirm
                    Message = "confirm"
                    ' Confirm carries only the network and machine numbers, with no slot data.
                    Message += "|" & NZ(Netz, "1") & "|" & NZ(Maschine, "1") + "  "
            End Select

            Return Message
        Catch ex As Exception
            MsgBox("GetBefehle:" & ex.ToString)
            Return ""
        End Try
    End Function

    Private Function TCPBefehlAbsetzen(message As String) As Boolean

        Try
            Dim data As String
            If iSDebug Then MsgBox("Vor Client")
            If iSDebug Then MsgBox("IpAdresse: " + NZ(IPAdresse))
            If iSDebug Then MsgBox("Port: " + NZ(Port))
            Dim client As New TcpClient(IPAdresse, CInt(Val(Port)))
            Dim byteMessage() As [Byte] = System.Text.Encoding.ASCII.GetBytes(message)
            If iSDebug Then MsgBox("Vor Stream")
            Dim stream As NetworkStream = client.GetStream()
            If iSDebug Then MsgBox("Vor Write")
            stream.Write(byteMessage, 0, byteMessage.Length)

            ' Receive the TcpServer.response.
            ' Buffer to store the response bytes.
            byteMessage = New [Byte](64) {}
            If iSDebug Then MsgBox("vor Read")
            ' String to store the response ASCII representation.
            data = ""

            ' Read the TcpServer response bytes.
            Dim bytes As Int32

            ' Reads chunks of up to 65 bytes while the stream reports more data, and each chunk
            ' replaces the text kept in data.
            Do
                bytes = stream.Read(byteMessage, 0, byteMessage.Length)
                If Not UtilInt.NumLeer(bytes) Then data = NZ(System.Text.Encoding.ASCII.GetString(byteMessage))
            Loop While (stream.DataAvailable)

            stream.Close()
            client.Close()

            ' True means only that the write and reads ended without an exception; the reply
            ' content is not checked.
            Return True

        Catch e As Exception
            Debug.Print(e.ToString())
            MsgBox("Exception: " + e.ToString())
            Return False
        End Try

    End Function

    Public Function Regalanfahren() As Boolean
        Dim message As String = GetBefehle(Befehl.go)
        If iSDebug Then MsgBox(message)
        If Not IsStringLeer(message) Then
            'Jetzt wird das Regal gefahren
            Return TCPBefehlAbsetzen(message) And TCPBefehlAbsetzen(GetBefehle(Befehl.confirm))
        Else
            Return False
        End If

    End Function

#End Region


End Class
