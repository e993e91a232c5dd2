' Builds serial ports for customer displays. getNewSerialPort creates an unopened port with the
' given name at 9600 baud. getKassendisplayConfig adds ASCII encoding, no parity and a baud rate
' chosen by display model, and returns Nothing for NODISPLAY.
Imports System.IO.Ports

Public Class SerialPortClient
    ''' <summary>
    ''' The values are not contiguous: they run 0 to 17, then 100, 200, 201 and on from 202.
    ''' </summary>
    Public Enum KassenDisplayConfig
        NODISPLAY = 0
        ANSI = 1
        CD5220 = 2
        EPSON_DM110 = 3
        DSP840 = 4
        JD8035 = 5
        JD8036 = 6
        DSP840_SER = 7
        JD8034 = 8
        DSP840_B10 = 9
        DSP840_UD10 = 10
        DSP840_D10 = 11
        DSP840_B24 = 12
        DSP840_U10 = 13
        EPSON_DM110China = 14
        JD8035_002 = 15
        DSP840_D24 = 16
        BCD_2000 = 17
        DateiPOS = 100
        Epson_DM_D70 = 200
        Externer_Monitor = 201
        ' The display models the POS client (043) offers.
        Epson
        DP188U
        DP388
        DP560U
        DP720U
        DP780LU5
        DP780PU
        DP780SU
        DP780U5
        DP780U67110
        LD95
        LD95R
        LD95R2
        LD100BT100
        LD100BT200
        LD100LCD20
        LD110B12
        LD180K200
        LD200
        LD232
        LD2XX
        LRS300LRS10S12CR
    End Enum

    ''' <summary>
    ''' Setting an empty or invalid PortName throws, and the caller then gets Nothing instead of a
    ''' port.
    ''' </summary>
    Public Shared Function getNewSerialPort(portname As String) As SerialPort
        Try
            Dim port As New SerialPort()
            port.PortName = portname
            port.BaudRate = 9600
            Return port
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function getKassendisplayConfig(conf As KassenDisplayConfig, portname As String) As SerialPort
        Dim port As SerialPort = getNewSerialPort(portname)
        Try
            port.Encoding = System.Text.Encoding.ASCII
        Catch ex As Exception
            'Fehler auffangen (Kassendisplay)
        End Try
        port.Parity = Parity.None

        ' Models without a case, such as DateiPOS, Epson_DM_D70 or DP388, keep the 9600 baud set
        ' by getNewSerialPort, while ANSI, for example, moves to 19200.
        Select Case conf
            Case KassenDisplayConfig.ANSI
                port.BaudRate = 19200

            Case KassenDisplayConfig.CD5220
                port.BaudRate = 9600

            Case KassenDisplayConfig.DSP840,
                 KassenDisplayConfig.DSP840_SER,
                 KassenDisplayConfig.DSP840_UD10,
                 KassenDisplayConfig.DSP840_D10, KassenDisplayConfig.DSP840_D24, KassenDisplayConfig.DSP840_B24, KassenDisplayConfig.DSP840_U10
                port.BaudRate = 19200

            Case KassenDisplayConfig.DSP840_B10
                port.BaudRate = 9600

            Case KassenDisplayConfig.EPSON_DM110, KassenDisplayConfig.EPSON_DM110China
                port.BaudRate = 9600

            Case KassenDisplayConfig.JD8035, KassenDisplayConfig.JD8035_002, KassenDisplayConfig.BCD_2000
                port.BaudRate = 9600

            Case KassenDisplayConfig.JD8036
                port.BaudRate = 19200

            Case KassenDisplayConfig.JD8034
                port.BaudRate = 9600

            ' A port object has already been created but is never opened, and the caller receives
            ' Nothing.
            Case KassenDisplayConfig.NODISPLAY
                port = Nothing
                Return Nothing
        End Select

        Return port
    End Function

    ''' <summary>
    ''' Returns the names the system currently knows, which may be an empty array.
    ''' </summary>
    Public Shared Function getCOMPorts() As String()
        Return SerialPort.GetPortNames()
    End Function
End Class
