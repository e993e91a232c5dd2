' STAND-IN (part of the cash drawer stand-in, see CashDrawer.vb): a drawer hung on the receipt
' printer opens with the ESC/POS drawer pulse sent to the printer (its share or port path).
Imports System.IO

Partial Public Class CashDrawer
    Public Shared Function OpenCashDrawerViaPrinter(DruckerPfad As String, LogFile As String, Reason As CashOpenReason) As Boolean
        Try
            File.WriteAllBytes(DruckerPfad, New Byte() {27, 112, 0, 25, 250})
            Log.SchubladeLoggen(Reason, LogFile)
            Return True
        Catch ex As Exception
            Log.Write(LogFile, "Kassenschublade über " & DruckerPfad & " nicht geöffnet: " & ex.Message, FileMode.Append)
            Return False
        End Try
    End Function
End Class
