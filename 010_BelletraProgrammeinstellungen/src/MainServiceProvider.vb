' Lets a client over WCF bring the program options window to the front and open it at a given
' setting. The constructor takes the caller's callback channel from the current operation context.
' ShowOption passes that channel to the window's model and selects the navigator node named by up
' to four element names. Both operations act only on MainWindow.CurrentProgramOptionsMainWindow
' and do nothing while it is Nothing.
Imports System.ServiceModel
Imports Quatero.Basis.WPF.EvrovanWCFCommunication
Imports Quatero.Basis.Vorgaben
Imports Belletra.Programmeinstellungen.Schnittstellen

''' <summary>
''' PerSession gives each client session its own instance, so _Callback always points back to the
''' session that created it.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.PerSession)>
Public Class MainServiceProvider
    Inherits BaseServiceType
    Implements IProgramOptionsService

    Private _Callback As IProgramOptionsServiceCallback
    Public Sub New()
        ' OperationContext.Current is only set while WCF creates the instance for an incoming
        ' call, so constructing this class outside a service operation fails here.
        _Callback = OperationContext.Current.GetCallbackChannel(Of IProgramOptionsServiceCallback)()
    End Sub

    Public Sub OpenProgramOptions() Implements IProgramOptionsService.OpenProgramOptions
        Dim wpfWin As MainWindow = MainWindow.CurrentProgramOptionsMainWindow
        If wpfWin IsNot Nothing Then
            Quatero.Basis.WPF.UtilWindow.BringWindowToFront(wpfWin)
            wpfWin.Activate()
        End If
    End Sub

    Public Sub ShowOption(ParentElementName As String, ElementName As String, SubElementName As String, SubSubElementName As String) Implements IProgramOptionsService.ShowOption
        Try
            Dim wpfWin As MainWindow = MainWindow.CurrentProgramOptionsMainWindow
            If wpfWin IsNot Nothing Then
                Dim model As MainWindowModel = TryCast(wpfWin.DataContext, MainWindowModel)
                If model IsNot Nothing Then
                    ' Each call replaces the model's ClosedCallback, so the session that called
                    ' ShowOption last owns it.
                    model.ClosedCallback = Me._Callback
                    model.SelectNavigatorElement(New VorgabeDefinitionBaumBase With {
                        .ParentElementName = ParentElementName,
                        .ElementName = ElementName,
                        .SubElementName = SubElementName,
                        .SubSubElementName = SubSubElementName})

                End If
            End If
        Catch ex As Exception
            ' The exception is caught and shown locally, so the WCF client sees the call complete
            ' normally.
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, "Fehler bei MainServiceProvider.ShowOption")
        End Try
    End Sub

End Class
