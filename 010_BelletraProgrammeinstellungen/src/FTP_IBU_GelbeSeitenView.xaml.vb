' Code-behind for the Gelbe Seiten FTP settings view. On load it fills empty filter and path
' fields of its FTP_IBU_GelbeSeitenViewModel with defaults. Alt+C in either password control flips
' PasswortSichtbar and focuses the other control.
Imports System.Windows
Imports System.Windows.Controls
Imports Belletra.Basis.Variables
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class FTP_IBU_GelbeSeitenView
    Inherits Schnittstellen.VorgabeViewControl


    ''' <summary>
    ''' Returns DataContext as the view model. If DataContext is another type, the conversion
    ''' throws; if it is Nothing, the caller's member access throws. The key handlers catch both.
    ''' </summary>
    Public ReadOnly Property CurrentDataContext As FTP_IBU_GelbeSeitenViewModel
        Get
            Return DataContext
        End Get
    End Property

    Private Sub FTP_IBU_GelbeSeitenView_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Defaults are applied only when MainWindowModel and a data context are both present.
        If MainWindowModel Is Nothing Then Exit Sub
        If DataContext Is Nothing Then Exit Sub

        Dim context As FTP_IBU_GelbeSeitenViewModel = TryCast(DataContext, FTP_IBU_GelbeSeitenViewModel)
        If context IsNot Nothing Then
            ' VB's = treats Nothing as "", so unset and empty fields both get the default. A field
            ' holding only spaces keeps its value.
            If context.FTP_GelbeSeiten_DateiFilter = "" Then context.FTP_GelbeSeiten_DateiFilter = "gelbe"
            If context.FTP_GelbeSeiten_ServerPfad = "" Then context.FTP_GelbeSeiten_ServerPfad = "service/gelbe_seiten"
            ' The subfolder is appended directly to DatenPfad with no separator added.
            If context.FTP_GelbeSeiten_Lokal_Pfad = "" Then context.FTP_GelbeSeiten_Lokal_Pfad = Quatero.Basis.App.ProgPfad.DatenPfad & "GelbeSeiten\"
        End If
    End Sub

    Private Sub psw_KeyDown(sender As Object, e As Input.KeyEventArgs) Handles psw.KeyDown
        Try
            ' Same Alt+C rule as the code-behind of the other password view: the key arrives in
            ' SystemKey, and Alt must be the only modifier.
            If e.SystemKey = Input.Key.C And Input.Keyboard.Modifiers = Input.ModifierKeys.Alt Then
                CurrentDataContext.PasswortSichtbar = Not CurrentDataContext.PasswortSichtbar
                pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub pswtxt_KeyDown(sender As Object, e As Input.KeyEventArgs) Handles pswtxt.KeyDown
        Try
            If e.SystemKey = Input.Key.C And Input.Keyboard.Modifiers = Input.ModifierKeys.Alt Then
                CurrentDataContext.PasswortSichtbar = Not CurrentDataContext.PasswortSichtbar
                psw.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button_Click(ByVal sender As Object, e As RoutedEventArgs)
    End Sub
End Class
