' STAND-IN for the cash drawer (a device on a serial port, or opened by a vendor program). No drawer
' is attached here: OpenCashDrawer sends the usual ESC/POS drawer pulse to the named port through
' System.IO.Ports and logs a port that can't be opened; OpenCashDrawerViaBatch starts the configured
' program. Compiled into 075_BelletraPOS (Belletra.POS.CashDrawer); only the members the callers use.
Imports System.IO

Public Class CashDrawer
    Public Enum CashOpenReason As Byte
        Unknown = 0
    End Enum

    Public Shared Function OpenCashDrawer(Port As String, LogFile As String, Reason As CashOpenReason) As Boolean
        Try
            Using s As New System.IO.Ports.SerialPort(Port, 9600)
                s.Open()
                s.Write(New Byte() {27, 112, 0, 25, 250}, 0, 5)
            End Using
            Log.SchubladeLoggen(Reason, LogFile)
            Return True
        Catch ex As Exception
            Log.Write(LogFile, "Kassenschublade auf " & Port & " nicht geöffnet: " & ex.Message, FileMode.Append)
            Return False
        End Try
    End Function

    Public Shared Function OpenCashDrawerViaBatch(Programm As String, LogFile As String, Reason As CashOpenReason) As Boolean
        Try
            Process.Start(Programm)
            Log.SchubladeLoggen(Reason, LogFile)
            Return True
        Catch ex As Exception
            Log.Write(LogFile, "Kassenschublade über " & Programm & " nicht geöffnet: " & ex.Message, FileMode.Append)
            Return False
        End Try
    End Function
End Class
