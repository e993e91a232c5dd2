Namespace Global.Belletra.Basis
    ''' <summary>Printer helpers.</summary>
    Public NotInheritable Class UtilDrucker
        Private Sub New()
        End Sub

        ''' <summary>The names of the printers installed on this machine.</summary>
        Public Shared Function getInstalledPrinters() As List(Of String)
            Dim Ret As New List(Of String)
            For Each p As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                Ret.Add(p)
            Next
            Return Ret
        End Function
    End Class
End Namespace
