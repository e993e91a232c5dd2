Imports System.Windows.Controls.Primitives
Imports System.Windows.Threading
Imports Quatero.Basis.Registry

''' <summary>
''' Helpers for WPF trees, focus, colours and window positions, used by the controls and
''' windows of this part and by the WPF parts above it.
''' </summary>
Public NotInheritable Class VisualTools

    Private Sub New()
    End Sub

    ''' <summary>What a window stores of itself on closing; the first member is 0, so an unset option means position and size.</summary>
    Public Enum WPFWindowSaveOption As Integer
        SaveWindowPositionAndWindowSize
        SaveWindowPosition
        SaveWindowPositionAndWindowSizeMulti
        SaveNone
    End Enum

    Public Enum TypFocusResults
        Ok
        NichtFokussiert
    End Enum

#Region "Trees"

    Public Shared Function FindAncestor(Of T As DependencyObject)(current As DependencyObject) As T
        Do While current IsNot Nothing
            If TypeOf current Is T Then Return DirectCast(current, T)
            current = If(TypeOf current Is Visual OrElse TypeOf current Is Media3D.Visual3D, VisualTreeHelper.GetParent(current), LogicalTreeHelper.GetParent(current))
        Loop
        Return Nothing
    End Function

    ''' <summary>The text of a grid column's header: a text element's text, else the header as text.</summary>
    Public Shared Function GetDataGridHeaderText(Column As DataGridColumn) As String
        If Column Is Nothing Then Return ""
        Dim Kopf = TryCast(Column.Header, TextBlock)
        Return If(Kopf IsNot Nothing, Kopf.Text, Convert.ToString(Column.Header))
    End Function

    ''' <summary>The first element of type T below parent in the visual tree (depth first).</summary>
    Public Shared Function FindChild(Of T As DependencyObject)(parent As DependencyObject) As T
        If parent Is Nothing Then Return Nothing
        For i As Integer = 0 To VisualTreeHelper.GetChildrenCount(parent) - 1
            Dim child As DependencyObject = VisualTreeHelper.GetChild(parent, i)
            If TypeOf child Is T Then Return DirectCast(child, T)
            Dim found As T = FindChild(Of T)(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>The innermost element below parent that holds the keyboard focus, or Nothing.</summary>
    Public Shared Function FindLastFocusedChild(parent As DependencyObject) As DependencyObject
        Dim element As UIElement = TryCast(parent, UIElement)
        If element Is Nothing OrElse Not element.IsKeyboardFocusWithin Then Return Nothing
        For i As Integer = 0 To VisualTreeHelper.GetChildrenCount(parent) - 1
            Dim found As DependencyObject = FindLastFocusedChild(VisualTreeHelper.GetChild(parent, i))
            If found IsNot Nothing Then Return found
        Next
        Return If(element.IsKeyboardFocused, element, Nothing)
    End Function

    Public Shared Iterator Function FindLogicalChildren(Of T As DependencyObject)(parent As DependencyObject) As IEnumerable(Of T)
        If parent Is Nothing Then Return
        For Each child As Object In LogicalTreeHelper.GetChildren(parent)
            Dim dep As DependencyObject = TryCast(child, DependencyObject)
            If dep Is Nothing Then Continue For
            If TypeOf dep Is T Then Yield DirectCast(dep, T)
            For Each grandChild As T In FindLogicalChildren(Of T)(dep)
                Yield grandChild
            Next
        Next
    End Function

#End Region

#Region "Focus"

    Public Shared Function Focus(element As UIElement) As TypFocusResults
        Return Focus(element, New Collection, False)
    End Function

    Public Shared Function Focus(element As UIElement, Verzoegert As Boolean) As TypFocusResults
        Return Focus(element, New Collection, Verzoegert)
    End Function

    ''' <summary>
    ''' Focuses element. A collapsed Expander or an unselected TabItem around it is opened first;
    ''' each such change is added to AutoChangedValues (element, property, old value) so that
    ''' RestoreAutoChangedValues can undo it. Verzoegert posts the focusing to the dispatcher, for
    ''' callers inside an input event.
    ''' </summary>
    Public Shared Function Focus(element As UIElement, AutoChangedValues As Collection, Verzoegert As Boolean) As TypFocusResults
        If element Is Nothing Then Return TypFocusResults.NichtFokussiert
        Dim current As DependencyObject = element
        Do While current IsNot Nothing
            If TypeOf current Is Expander AndAlso Not CType(current, Expander).IsExpanded Then
                AutoChangedValues.Add(New Object() {current, Expander.IsExpandedProperty, False})
                CType(current, Expander).IsExpanded = True
            ElseIf TypeOf current Is TabItem AndAlso Not CType(current, TabItem).IsSelected Then
                AutoChangedValues.Add(New Object() {current, TabItem.IsSelectedProperty, False})
                CType(current, TabItem).IsSelected = True
            End If
            current = If(LogicalTreeHelper.GetParent(current), If(TypeOf current Is Visual, VisualTreeHelper.GetParent(current), Nothing))
        Loop
        If Verzoegert Then
            element.Dispatcher.BeginInvoke(DispatcherPriority.Input, New Action(Sub() element.Focus()))
            Return TypFocusResults.Ok
        End If
        element.UpdateLayout()
        Return If(element.Focus(), TypFocusResults.Ok, TypFocusResults.NichtFokussiert)
    End Function

    ''' <summary>Sets back what Focus opened, last change first.</summary>
    Public Shared Sub RestoreAutoChangedValues(AutoChangedValues As Collection)
        For i As Integer = AutoChangedValues.Count To 1 Step -1
            Dim change As Object() = DirectCast(AutoChangedValues(i), Object())
            DirectCast(change(0), DependencyObject).SetValue(DirectCast(change(1), DependencyProperty), change(2))
        Next
    End Sub

#End Region

#Region "Colours"

    Public Shared Function GetWPFColor(ByVal WinFormColorCode As Integer) As Color
        Return EvrovanFarboptionen.GetWPFColor(WinFormColorCode)
    End Function

    Public Shared Function ToColor(ByVal value As Color) As System.Drawing.Color
        Return EvrovanFarboptionen.ToColor(value)
    End Function

    Public Shared Function ToColor(ByVal value As System.Drawing.Color) As Color
        Return EvrovanFarboptionen.ToColor(value)
    End Function

#End Region

#Region "Window position"

    ''' <summary>
    ''' Stores position (and size) under Name_Left, Name_Top, Name_Width, Name_Height and the state
    ''' under Name_WindowState. A minimized window stores nothing; a maximized one keeps its
    ''' restore bounds.
    ''' </summary>
    Public Shared Sub SaveWindowPos(window As Window, Section As RegistrySection, Name As String, Optional SaveOption As WPFWindowSaveOption = WPFWindowSaveOption.SaveWindowPositionAndWindowSize)
        If SaveOption = WPFWindowSaveOption.SaveNone OrElse window.WindowState = WindowState.Minimized Then Return
        Dim bounds As Rect = If(window.WindowState = WindowState.Normal, New Rect(window.Left, window.Top, window.ActualWidth, window.ActualHeight), window.RestoreBounds)
        RegistryInt.SaveSetting(Section, Name & "_Left", CInt(bounds.Left))
        RegistryInt.SaveSetting(Section, Name & "_Top", CInt(bounds.Top))
        If SaveOption <> WPFWindowSaveOption.SaveWindowPosition Then
            RegistryInt.SaveSetting(Section, Name & "_Width", CInt(bounds.Width))
            RegistryInt.SaveSetting(Section, Name & "_Height", CInt(bounds.Height))
        End If
        RegistryInt.SaveSetting(Section, Name & "_WindowState", CInt(window.WindowState))
    End Sub

    ''' <summary>
    ''' Reads what SaveWindowPos stored; a missing key keeps the window's value, and a position
    ''' whose top-left corner lies off the screen area is dropped. Shift held down skips it all.
    ''' </summary>
    Public Shared Sub LoadWindowPos(window As Window, Section As RegistrySection, Name As String, Optional SaveOption As WPFWindowSaveOption = WPFWindowSaveOption.SaveWindowPositionAndWindowSize)
        If SaveOption = WPFWindowSaveOption.SaveNone OrElse Keyboard.Modifiers.HasFlag(ModifierKeys.Shift) Then Return
        Dim left As Integer = RegistryInt.GetSetting(Section, Name & "_Left", CInt(If(Double.IsNaN(window.Left), 0, window.Left)))
        Dim top As Integer = RegistryInt.GetSetting(Section, Name & "_Top", CInt(If(Double.IsNaN(window.Top), 0, window.Top)))
        If left >= SystemParameters.VirtualScreenLeft AndAlso left < SystemParameters.VirtualScreenLeft + SystemParameters.VirtualScreenWidth AndAlso
           top >= SystemParameters.VirtualScreenTop AndAlso top < SystemParameters.VirtualScreenTop + SystemParameters.VirtualScreenHeight Then
            window.WindowStartupLocation = WindowStartupLocation.Manual
            window.Left = left
            window.Top = top
        End If
        If SaveOption <> WPFWindowSaveOption.SaveWindowPosition Then
            Dim width As Integer = RegistryInt.GetSetting(Section, Name & "_Width", 0)
            Dim height As Integer = RegistryInt.GetSetting(Section, Name & "_Height", 0)
            If width > 0 Then window.Width = width
            If height > 0 Then window.Height = height
        End If
    End Sub

    Public Shared Sub LoadWindowState(window As Window, Section As RegistrySection, Name As String)
        If Keyboard.Modifiers.HasFlag(ModifierKeys.Shift) Then Return
        window.WindowState = CType(RegistryInt.GetSetting(Section, Name & "_WindowState", CInt(window.WindowState)), WindowState)
    End Sub

#End Region

End Class
