' STAND-IN for the receipt printer (BonDruck). No printer is attached here: BonDrucken writes the
' receipt text as is to the named port or file (a printer's device file, or a plain file) and logs
' a failure; no cutting codes or printer-type escape sequences are rebuilt. Compiled into
' 075_BelletraPOS (Belletra.POS.BonDruck); only the members the callers use.
Imports System.IO

Public Class BonDruck
    Public Enum DruckerTyp
        Text = 0
        EPSON
        EPSON_TM88IV
        EPSON_TM88V
        STAR
    End Enum

    Public Shared Function BonDrucken(Text As String, Anschluss As String, Schneiden As Boolean, LogFile As String, Typ As DruckerTyp) As Boolean
        Try
            File.AppendAllText(Anschluss, Text)
            Return True
        Catch ex As Exception
            Log.Write(LogFile, "Bondruck auf " & Anschluss & " fehlgeschlagen: " & ex.Message, FileMode.Append)
            Return False
        End Try
    End Function
End Class
