' Code-behind of the ELS branch settings view. When the control unloads, it asks its view model to
' save the grid's changes. If saving reports failure, it makes itself the main window's current
' content again, so the user stays on this page.
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Partial Public Class ELS_FilialenView
    Inherits VorgabeViewControl

    Private objFilialen As Quatero.Basis.Datenbank.SqlConnectResult

    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        If HandleSaveValues() = False Then
            If Not DataContext Is Nothing Then
                Dim vm As ELS_FilialenViewModel = TryCast(DataContext, ELS_FilialenViewModel)
                If Not vm Is Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True, letting the unload proceed, when saving is switched off or the DataContext is
    ''' not an ELS_FilialenViewModel. Otherwise it passes on the view model's result.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues AndAlso Not DataContext Is Nothing Then
            Dim vm As ELS_FilialenViewModel = TryCast(DataContext, ELS_FilialenViewModel)
            If Not vm Is Nothing Then
                Return vm.Unload_VorgabewerteSaveValues(grdFilialen)
            End If
        End If
        Return True
    End Function
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
End Class
