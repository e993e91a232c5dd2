' Code-behind for the Umbestellung settings view: a grid and add and remove buttons loaded from
' XAML. When the control unloads, it saves through the ELS_UmbestellungViewModel in its
' DataContext. It also cancels a grid selection change whenever the view model has asked for that.
' The view model sets TexteCancelSelectionChanged when an unfilled row is left, and the
' SelectionChanged handler here consumes the flag once and then clears it.
Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Belletra.Programmeinstellungen.Schnittstellen
Public Class ELS_UmbestellungView
    Inherits VorgabeViewControl
    Implements System.Windows.Markup.IComponentConnector

    Private objUmbestellung As SqlConnectResult
    Friend WithEvents grdELS_Umbestellung As Quatero.Basis.WPF.EvrovanDataGrid
    Friend WithEvents btnHinzufügen As System.Windows.Controls.Button
    Friend WithEvents btnEntfernen As System.Windows.Controls.Button
    Private _contentLoaded As Boolean

Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie eine Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' If the save returns False, the view puts itself back as the current content view so it stays
    ''' visible.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As System.EventArgs)
        MyBase.UnloadControl(sender, e)

        ' Abfrage ob es Speichern oder verwerfen gibt
        If Not HandleSaveValues() Then
            ' Die Executed fährt nach Control.Unloaded wieder zurück zur Abfrage
            If Not MyBase.DataContext Is Nothing Then
                Dim objWerte = TryCast(MyBase.DataContext, ELS_UmbestellungViewModel)
                If objWerte IsNot Nothing Then
                    MyBase.MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when no save is requested or no matching view model is attached, so unloading
    ''' then continues without a save. Otherwise the view model's result decides.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If MyBase.VorgabeViewSaveValues Then
            If Not MyBase.DataContext Is Nothing Then
                Dim objWerte = TryCast(MyBase.DataContext, ELS_UmbestellungViewModel)
                If objWerte IsNot Nothing Then
                    Return objWerte.Unload_VorgabewerteSaveValues(Me.grdELS_Umbestellung)
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' The flag is reset right after cancelling, so each request from the view model undoes exactly
    ''' one selection change.
    ''' </summary>
    Private Sub grdELS_Umbestellung_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles grdELS_Umbestellung.SelectionChanged
        Dim objViewModel As ELS_UmbestellungViewModel = TryCast(Me.DataContext, ELS_UmbestellungViewModel)
        If objViewModel IsNot Nothing AndAlso objViewModel.TexteCancelSelectionChanged Then
            Me.grdELS_Umbestellung.CancelSelectionChanged(e)
            objViewModel.TexteCancelSelectionChanged = False
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        Dim resourceLocater As System.Uri = New System.Uri("/Belletra.Programmeinstellungen;component/views/allgemein/artikel/els_umbestellungview.xaml", System.UriKind.Relative)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)>
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        ' Each id from 1 to 3 stores one named XAML element in its field. Other ids only set
        ' _contentLoaded.
        If (connectionId = 1) Then
            Me.grdELS_Umbestellung = CType(target, Quatero.Basis.WPF.EvrovanDataGrid)
            Return
        End If
        If (connectionId = 2) Then
            Me.btnHinzufügen = CType(target, System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 3) Then
            Me.btnEntfernen = CType(target, System.Windows.Controls.Button)
            Return
        End If
        Me._contentLoaded = True
    End Sub

End Class
