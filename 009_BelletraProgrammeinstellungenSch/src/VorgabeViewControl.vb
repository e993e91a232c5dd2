Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

''' <summary>
''' Base of every page of the settings program: when the page is shown it loads the stored values
''' of its IVorgabeWpfControl elements and shows their info text in the main window while the mouse
''' is over one; when the page is left (or the main window closes) it writes them back, unless
''' VorgabeViewSaveValues is switched off.
''' </summary>
Public Class VorgabeViewControl
    Inherits UserControl

    ''' <summary>Raised by the main window's model before it closes; a page may cancel it.</summary>
    Public Event MainWindowClosing(sender As Object, e As ComponentModel.CancelEventArgs)

    Public Property VorgabeViewSaveValues As Boolean = True

    Private _Geladen As Boolean

    Public Sub New()
        AddHandler Loaded, AddressOf LoadControl
        AddHandler Unloaded, AddressOf UnloadControl
    End Sub

    ''' <summary>The model of the window that shows this page (Nothing while it is shown by none).</summary>
    Public ReadOnly Property MainWindowModel As IMainWindowModel
        Get
            Dim win As Window = Window.GetWindow(Me)
            If win Is Nothing Then Return Nothing
            Return TryCast(win.DataContext, IMainWindowModel)
        End Get
    End Property

    Public Sub RaiseEvent_MainWindowClosing(sender As Object, e As ComponentModel.CancelEventArgs)
        RaiseEvent MainWindowClosing(sender, e)
    End Sub

    ''' <summary>Writes the values of all elements of the page back, if saving is on.</summary>
    Public Sub ForceSave()
        If Not VorgabeViewSaveValues OrElse Not _Geladen Then Return
        For Each ctl As IVorgabeWpfControl In VorgabeControls(Me)
            ctl.SaveVorgabewert()
        Next
    End Sub

    Protected Overridable Sub LoadControl(sender As Object, e As RoutedEventArgs)
        ' Loaded comes again each time the page is shown anew; the values and handlers are set once.
        If _Geladen Then Return
        _Geladen = True
        For Each ctl As IVorgabeWpfControl In VorgabeControls(Me)
            ctl.LoadVorgabewert(AddressOf Vorgabe_MouseEnter, AddressOf Vorgabe_MouseLeave)
        Next
    End Sub

    Protected Overridable Sub UnloadControl(sender As Object, e As EventArgs)
        ForceSave()
    End Sub

    Private Sub Vorgabe_MouseEnter(sender As Object, e As MouseEventArgs)
        Dim ctl As IVorgabeWpfControl = TryCast(sender, IVorgabeWpfControl)
        If ctl IsNot Nothing AndAlso MainWindowModel IsNot Nothing Then MainWindowModel.InfoLabelText = ctl.VorgabeInfoText
    End Sub

    Private Sub Vorgabe_MouseLeave(sender As Object, e As MouseEventArgs)
        If MainWindowModel IsNot Nothing Then MainWindowModel.InfoLabelText = ""
    End Sub

    ''' <summary>All IVorgabeWpfControl elements below the given one (logical tree).</summary>
    Private Shared Iterator Function VorgabeControls(parent As DependencyObject) As IEnumerable(Of IVorgabeWpfControl)
        For Each child As Object In LogicalTreeHelper.GetChildren(parent)
            Dim ctl As IVorgabeWpfControl = TryCast(child, IVorgabeWpfControl)
            If ctl IsNot Nothing Then Yield ctl
            Dim dep As DependencyObject = TryCast(child, DependencyObject)
            If dep IsNot Nothing Then
                For Each inner As IVorgabeWpfControl In VorgabeControls(dep)
                    Yield inner
                Next
            End If
        Next
    End Function
End Class
