' Settings view for Nordbuch FTP access. Alt+C swaps between the masked and plain password boxes
' through the view model's PasswortSichtbar flag. The button runs a connection test with the
' entered host, user and password and reports the outcome in a message box.
Imports System.Windows
Imports System.Windows.Input
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen

Public Class NordbuchZentrallagerView
Inherits VorgabeViewControl


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

#Region "Passwort Sicht machen"

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown

        Try
            If (e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt) Then
                ' It uses the same view-model type as the FTP view, so a different DataContext
                ' makes the cast throw silently.
                With CType(Me.DataContext, FTP_AnabelViewModel)
                    .PasswortSichtbar = Not .PasswortSichtbar
                    pswtxt.Focus()
                End With
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)

        Try
            If (e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt) Then

                With CType(Me.DataContext, FTP_AnabelViewModel)
                    .PasswortSichtbar = Not .PasswortSichtbar
                    psw.Focus()
                End With
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)

        ' The test aborts if the host, the user or the password is empty. For example, host "ftp"
        ' with an empty user makes the inner AndAlso false, the Not true, and the test stops. The
        ' password is read from pswtxt, the plain-text box, not from the masked one.
        If Not (
            Not UtilString.IsStringLeer(txtNordbuchHost.Text) AndAlso Not UtilString.IsStringLeer(txtNordbuchUser.Text)) _
            OrElse UtilString.IsStringLeer(pswtxt.Text) Then
            EvrovanWpfMsgBox.ShowSimple($"Es wurden nicht alle notwendigen FTP Stammdaten eingetragen.{vbNewLine}Verbindungstest wird abgebrochen.", "", "OK")
            Exit Sub
        End If

        ' Each click creates a new client. The three setters must run before simpleConnectionTest,
        ' whose Boolean result picks the success or failure message.
        Dim FTPNord As New LibrasFTPDLL.LibrasFTPDLL
        FTPNord.SetHostname(txtNordbuchHost.Text)
        FTPNord.setUserName(txtNordbuchUser.Text)
        FTPNord.SetPassword(pswtxt.Text)

        If FTPNord.simpleConnectionTest Then
            EvrovanWpfMsgBox.ShowSimple("Verbindungstest bei Nordbuch erfolgreich abgeschlossen", "", "OK")
        Else
            EvrovanWpfMsgBox.ShowSimple("Verbindungstest bei Nordbuch fehlgeschlagen", "", "OK")
        End If
    End Sub
End Class
