' Code-behind for a WPF settings view of the second branch module that guards switching the module
' on behind a confirmation dialog and an activation password. It also lets Alt+C toggle password
' visibility between two paired input boxes, and it hooks into unloading to decide whether the
' view stays current. A Loading flag, raised only while the constructor builds the component,
' keeps the guard from firing during initialisation. The view model is reached through the untyped
' DataContext, so its members are resolved at run time.
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Controls
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports BelleTra.Adressen.Allgemein.Helper
Imports BelleTra.Adressen.ViewModels
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Belletra.POS.FiskalyConnector.Config

Public Class FilialModulV2_FilialenView
    Inherits Schnittstellen.VorgabeViewControl

    Private Sub SingleServersettingChckBox_Checked(sender As Object, e As RoutedEventArgs)
    End Sub

    Private Sub SingleServersettingChckBox_Unchecked(sender As Object, e As RoutedEventArgs)
    End Sub

    ''' <summary>
    ''' Acts only on user checks; if the password is rejected, the view model's IsFilialModul2Aktiv
    ''' is reset to False.
    ''' </summary>
    Private Sub FilialModul2AktivChckBox_Checked(sender As Object, e As RoutedEventArgs)
        If Not Loading Then
            Dim len = EvrovanWpfMsgBox.Show("FilialModulV2_FilialenView", "FilialModulV2_aktiv_Sicherheitsabfrage", String.Format("FilialModulV2 ermöglichen{0}ACHTUNG: Diese Modul darf nicht parallel mit dem alten Filialmodul aktiv sein.{1}Bei Änderung der Einstellungen können auch Werte aus dem alten Filialmodul betroffen sein.", vbCrLf, vbCrLf), "FilialmodulV2 aktiv schalten", "Wirklich aktiv schalten", "Nicht aktiv schalten")
            If len = MsgBoxModel.EvrovanMsgBoxResult.EvrovanYes Then
                ' The input is upper-cased before the comparison, so letter case in the entry does
                ' not matter.
                Dim checkpassword = EvrovanEingabeBox.ShowPasswordEingabe("Bitte das Aktivierungs-Kennwort eintragen", "Bestellbuch Aktivierungs-Kennwort", "").ToUpper()
                If checkpassword <> "AKTIVIERUNGSKENNWORT_PLATZHALTER" Then
                    EvrovanWpfMsgBox.ShowSimple(String.Format("Das Aktivierungs-Kennwort ist nicht korrekt.{0}Aktivierung wird abgebrochen", vbCrLf), "", "OK")
                    If DataContext IsNot Nothing Then
                        DataContext.IsFilialModul2Aktiv = False
                    End If
                End If
            End If

        End If
    End Sub

    Private Sub FilialModul2AktivChckBox_Unchecked(sender As Object, e As RoutedEventArgs)
    End Sub

    ''' <summary>
    ''' Alt+C arrives as a system key, so SystemKey is checked rather than Key. After the toggle,
    ''' focus moves to the paired box, and pswtxt_KeyDown does the reverse, so the shortcut works
    ''' from either box.
    ''' </summary>
    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                If DataContext IsNot Nothing Then
                    DataContext.PasswortSichtbar = Not DataContext.PasswortSichtbar
                    pswtxt.Focus()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                If DataContext IsNot Nothing Then
                    DataContext.PasswortSichtbar = Not DataContext.PasswortSichtbar
                    psw.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Base unloading runs first; if saving is refused for this view model, the view is put back as
    ''' the main window's current content.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If HandleSaveValues() = False Then
            If TypeOf DataContext Is FilialModulV2_FilialenViewModel Then
                MainWindowModel.CurrentContentView = Me
            End If
        End If

    End Sub

    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues AndAlso DataContext IsNot Nothing Then
            Dim vm As FilialModulV2_FilialenViewModel = TryCast(DataContext, FilialModulV2_FilialenViewModel)
            Return True
        End If
        Return True
    End Function

    Sub New()
        ' Set before InitializeComponent so that Checked events raised while the XAML loads skip
        ' the confirmation.
        Loading = True

        InitializeComponent()
        Loading = False
    End Sub

    Public Property Loading As Boolean
End Class
