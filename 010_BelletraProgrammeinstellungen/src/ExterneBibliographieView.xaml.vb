' Settings view for external bibliography credentials: on unload it asks its view model to save
' the values in grdExterneBiblio and stays on screen if that save fails. Each password box is
' paired with a text box for the same service. Alt+C flips the view model's PasswortSichtbar flag
' and moves focus to the partner control, so typing continues in whichever control is now in use.
Imports System.Windows.Input
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ExterneBibliographieView
    Inherits VorgabeViewControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        ' Only the view model's save can return False; the view then makes itself the current
        ' content again, keeping the user on the unsaved settings.
        If HandleSaveValues() = False Then
            If DataContext IsNot Nothing Then
                Dim DC As ExterneBibliographieViewModel = TryCast(DataContext, ExterneBibliographieViewModel)
                If DC IsNot Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saving switched off, a missing DataContext or one of another type all count as success.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If Me.VorgabeViewSaveValues AndAlso DataContext IsNot Nothing Then
            Dim DC As ExterneBibliographieViewModel = TryCast(DataContext, ExterneBibliographieViewModel)
            If DC IsNot Nothing Then
                Return DC.Unload_VorgabewerteSaveValues(grdExterneBiblio)
            End If
        End If
        Return True
    End Function

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            ' While Alt is held, WPF reports the letter in SystemKey rather than Key, which is why
            ' SystemKey is tested.
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                CType(DataContext, ExterneBibliographieViewModel).PasswortSichtbar = Not CType(DataContext, ExterneBibliographieViewModel).PasswortSichtbar
                ' A sender not listed here only toggles the flag.
                If sender Is pswKoe Then
                    pswtxtKoe.Focus()
                ElseIf sender Is pswBratavan Then
                    pswtxtBratavan.Focus()
                ElseIf sender Is pswVLB Then
                    pswtxtVLB.Focus()
                ElseIf sender Is pswUmbreit Then
                    pswtxtUmbreit.Focus()
                ElseIf sender Is pswZf Then
                    pswtxtZF.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            ' Mirrors psw_KeyDown, sending focus from each text box back to its password box.
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                CType(DataContext, ExterneBibliographieViewModel).PasswortSichtbar = Not CType(DataContext, ExterneBibliographieViewModel).PasswortSichtbar
                If sender Is pswtxtKoe Then
                    pswKoe.Focus()
                ElseIf sender Is pswtxtBratavan Then
                    pswBratavan.Focus()
                ElseIf sender Is pswtxtVLB Then
                    pswVLB.Focus()
                ElseIf sender Is pswtxtUmbreit Then
                    pswUmbreit.Focus()
                ElseIf sender Is pswtxtZF Then
                    pswZf.Focus()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub
End Class
