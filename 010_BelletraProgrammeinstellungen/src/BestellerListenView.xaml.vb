' Handles an FTP password in two linked input fields and stores it encrypted in the settings.
' Alt+C switches which field shows the password. On load the stored value is decrypted into the
' view model, and on unload it is encrypted and saved again.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports System.Windows
Imports System.Windows.Input
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BestellerListenView

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        Try
            ' While Alt is held, WPF reports the key in SystemKey instead of Key, so that is the
            ' property checked. Focus moves to the other field, and any failure, such as a
            ' different DataContext type, is ignored.
            If (e.SystemKey = Key.C) And (Keyboard.Modifiers = ModifierKeys.Alt) Then
                DirectCast(DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(DataContext, FTP_AnabelViewModel).PasswortSichtbar
                pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If (e.SystemKey = Key.C) And (Keyboard.Modifiers = ModifierKeys.Alt) Then
                DirectCast(DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(DataContext, FTP_AnabelViewModel).PasswortSichtbar
                psw.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VorgabeViewControl_Unloaded(sender As Object, e As RoutedEventArgs)
        If DataContext IsNot Nothing Then
            ' Only the encrypted form goes into the settings store, and Loaded below decrypts it
            ' under the same key.
            VorgabeStr.SaveVorgabewert("BestsellerListenHarenFTPPasswort", AES256Crypter.Verschlüsseln(DirectCast(DataContext, FTP_AnabelViewModel).BestsellerListenHarenFTPPasswort))
        End If
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        If DataContext IsNot Nothing Then
            DirectCast(DataContext, FTP_AnabelViewModel).BestsellerListenHarenFTPPasswort = AES256Crypter.Entschlüsseln(VorgabeStr.GetVorgabewert("BestsellerListenHarenFTPPasswort"))
        End If
    End Sub

End Class
