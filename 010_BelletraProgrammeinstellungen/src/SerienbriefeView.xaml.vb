' Code-behind for the serial-letter settings view, which saves through its view model when it
' unloads. UnloadControl runs the base unload first and then HandleSaveValues. If saving reports
' failure, the view sets itself as the main window's current content again.
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class SerienbriefeView
    Inherits VorgabeViewControl

    Private objSerienbriefe As SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The view is restored only when the data context really is a SerienbriefeViewModel.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If Not HandleSaveValues() Then
            If Not Me.DataContext Is Nothing Then
                Dim objViewModel As SerienbriefeViewModel = TryCast(Me.DataContext, SerienbriefeViewModel)
                If Not objViewModel Is Nothing Then
                    Me.MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    Private Function HandleSaveValues() As Boolean
        If Me.VorgabeViewSaveValues AndAlso Not Me.DataContext Is Nothing Then
            Dim objViewModel As SerienbriefeViewModel = TryCast(Me.DataContext, SerienbriefeViewModel)
            If Not objViewModel Is Nothing Then
                Return objViewModel.Unload_VorgabewerteSaveValues(grdSerienbriefe)
            End If
        End If
        ' Reached when saving is not requested, there is no data context, or the context has
        ' another type, so unloading goes ahead.
        Return True
    End Function

End Class
