' Lets the user pick the Thunderbird executable in a file dialog and writes the chosen path into
' the text box.
Option Compare Binary
Option Explicit On
Option Strict On
Option Infer Off

Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis

Public Class EmailView
    Inherits VorgabeViewControl


    Private Sub buttonPfadAuswählen_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles buttonPfadAuswählen.Click
        Dim op As New System.Windows.Forms.OpenFileDialog
        Dim sTempFilename As String
        Dim Filename As String = ""
        op.Multiselect = False
        ' An existing path gives the starting folder through UtilString.GetPathName; otherwise the
        ' dialog opens in the 32-bit Program Files folder.
        If txtPfadAuswählen.Text <> "" Then
            op.InitialDirectory = Quatero.Basis.Datentypen.UtilString.GetPathName(txtPfadAuswählen.Text)
        Else
            op.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) '12.5.54 ProgramFilesX86
        End If
        op.ShowHelp = False
        ' The filter lists only files named thunderbird.exe.
        op.Filter = "Mozilla Thunderbird|thunderbird.exe"
        op.Title = "Mozilla Thunderbird"
        op.RestoreDirectory = True
        If op.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' With Multiselect off, FileNames has one entry, so the loop leaves that path in
            ' Filename.
            For intZaehler As Int16 = CShort(op.FileNames.GetLowerBound(0)) To CShort(op.FileNames.GetUpperBound(0))
                sTempFilename = op.FileNames(intZaehler)
                Filename = sTempFilename
            Next
            txtPfadAuswählen.Text = Trim(Filename)
        End If
    End Sub
End Class
