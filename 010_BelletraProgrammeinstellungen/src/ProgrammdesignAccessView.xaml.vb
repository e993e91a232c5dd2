' Keeps the program-design settings view on screen when its view model reports that saving the
' values on unload did not succeed.
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF

Public Class ProgrammdesignAccessView
    Inherits VorgabeViewControl

    Public Sub New()

        InitializeComponent()

    End Sub

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If HandleSaveValues() = False Then
            If DataContext IsNot Nothing Then
                Dim objModel = TryCast(DataContext, ProgrammdesignAccessViewModel)
                If objModel IsNot Nothing Then
                    ' Making this control the current content view again keeps it shown instead of
                    ' letting the user leave it.
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when no save is requested or the DataContext is not a
    ''' ProgrammdesignAccessViewModel. Only the model's own False result keeps the view shown.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues = True Then
            If DataContext IsNot Nothing Then
                Dim objModel = TryCast(DataContext, ProgrammdesignAccessViewModel)
                If objModel IsNot Nothing Then

                    Return objModel.Unload_VorgabewerteSaveValues

                End If
            End If
        End If
        Return True
    End Function


End Class
