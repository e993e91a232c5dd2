' Options window whose only code-behind action closes it on a button click.
Imports System.Windows

Public Class frmBratavanWebBestOptionen


	Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
		Me.Close()
	End Sub
End Class
