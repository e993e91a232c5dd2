' Keeps the main window and its tray icon in step. Minimize hides the window and shows the tray
' icon, and the open button brings the window back. Both exit paths hide the icon before ending
' the application. On load, the form shows the running assembly's version.
Imports System.Reflection

Public Class frmMain

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Hiding the icon first stops it from lingering in the notification area after exit.
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub

    Private Sub cmdÖffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdÖffnen.Click
        Me.Visible = True
    End Sub

    Public Sub Minimize()
        Me.Visible = False
        NotifyIcon1.Visible = True
    End Sub

    Protected Sub Shutdown()
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub

    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If WindowState = FormWindowState.Minimized Then
            ' Only the form is hidden here; the tray icon keeps its current visibility.
            Me.Visible = False
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim assName As AssemblyName
            assName = Assembly.GetExecutingAssembly.GetName
            txtVersion.Text = "Version " + assName.Version.ToString
        Catch ex As Exception
            txtVersion.Text = "Version 1.0.5.0"
        End Try
    End Sub

    Private Sub txtVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVersion.Click

    End Sub
End Class
