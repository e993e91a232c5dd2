Imports System.Windows
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ScmImportView
    Inherits VorgabeViewControl
#Region "Private Funktionen"

    ' Button "Hostname Default ist gedrückt". Die Eingabefelder werden mit Default-Werten gefüllt.
    Private Sub SCM_Default_Click(sender As Object, e As RoutedEventArgs) Handles Scm_Default.Click
        ' Only the local path and hostname get defaults. The online path and file name fields stay
        ' as they are.
        txt_SCM_PfadLokal.Text = "C:\TEMP\SCM\"
        Hostname_SCM.Text = "ftp.scm-verlagsgruppe.de"
    End Sub

#End Region

End Class
