' Restores IsExpanded from the stored settings each time the control loads, and again whenever the
' key or the default value changes; it writes the current state back only when the control loses
' focus. Reading goes through EvrovanExpander_Loaded, which is reached from the Loaded event, from
' both property-changed callbacks and from the key setter, so all reads follow the same empty-key
' rule. Option Compare Text makes the string comparisons against "" in this class use text
' comparison.
Option Compare Text

Imports System.Windows
Imports System.Windows.Controls

''' <summary>
''' An Expander whose IsExpanded value is read from the stored settings and written back to
''' them, under evrovanRegistrySection and evrovanRegistryKey. While the key is empty, no
''' setting is read or written.
''' </summary>
Public Class EvrovanExpander
    Inherits Expander
    '
    ' evrovanDefaultValue
    '
    Public Property evrovanDefaultValue As Boolean
        Get
            Return DirectCast(GetValue(evrovanDefaultValueProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(evrovanDefaultValueProperty, value)
        End Set
    End Property
    Public Shared Shadows ReadOnly evrovanDefaultValueProperty As DependencyProperty =
          DependencyProperty.Register("evrovanDefaultValue", GetType(Boolean), GetType(EvrovanExpander),
              New FrameworkPropertyMetadata(False, AddressOf evrovanDefaultValueChanged))
    ''' <summary>
    ''' Changing the default re-runs the read, so the new default is passed to the lookup at once
    ''' and IsExpanded is reassigned from the result.
    ''' </summary>
    Private Shared Sub evrovanDefaultValueChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Exit Sub
        Dim myControl As EvrovanExpander = CType(sender, EvrovanExpander)
        ' Passing Nothing as the RoutedEventArgs is harmless because the handler never reads its
        ' event arguments.
        myControl.EvrovanExpander_Loaded(sender, Nothing)
    End Sub


    '
    ' evrovanRegistrySection
    '
    Public Property evrovanRegistrySection As Registry.RegistrySection
        Get
            Return DirectCast(GetValue(evrovanRegistrySectionProperty), Registry.RegistrySection)
        End Get
        Set(ByVal value As Registry.RegistrySection)
            SetValue(evrovanRegistrySectionProperty, value)
        End Set
    End Property
    Public Shared Shadows ReadOnly evrovanRegistrySectionProperty As DependencyProperty =
          DependencyProperty.Register("evrovanRegistrySection", GetType(Registry.RegistrySection), GetType(EvrovanExpander))

    '
    ' evrovanRegistryKey
    '
    Public Property evrovanRegistryKey As String
        Get
            Return DirectCast(GetValue(evrovanRegistryKeyProperty), String)
        End Get
        Set(ByVal value As String)
            SetValue(evrovanRegistryKeyProperty, value)
            ' Bindings, styles and XAML bypass this setter and only raise
            ' evrovanRegistryKeyChanged. When the key is set from code on a loaded control,
            ' the state is read twice.
            If value <> "" Then
                ' Before the control is loaded, nothing is read here; the Loaded event does the
                ' first read instead.
                If Me.IsLoaded Then
                    EvrovanExpander_Loaded(Me, Nothing)
                End If
            End If
        End Set
    End Property
    Public Shared Shadows ReadOnly evrovanRegistryKeyProperty As DependencyProperty =
          DependencyProperty.Register("evrovanRegistryKey", GetType(String), GetType(EvrovanExpander),
              New FrameworkPropertyMetadata("", AddressOf evrovanRegistryKeyChanged))
    Private Shared Sub evrovanRegistryKeyChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Exit Sub
        Dim myControl As EvrovanExpander = CType(sender, EvrovanExpander)
        myControl.EvrovanExpander_Loaded(sender, Nothing)
    End Sub

    Private Sub EvrovanExpander_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        If evrovanRegistryKey IsNot Nothing AndAlso evrovanRegistryKey.ToString <> "" Then
            Dim myValue = Registry.RegistryBool.GetSetting(evrovanRegistrySection, evrovanRegistryKey, evrovanDefaultValue)
            ' Assigning IsExpanded here does not save anything; the value is written only in the
            ' LostFocus handler below.
            Me.IsExpanded = myValue
        End If
    End Sub

    ''' <summary>
    ''' An expand or collapse is stored only once focus leaves the control, using the section and
    ''' key that are current at that moment.
    ''' </summary>
    Private Sub SkyaExpander_LostFocus(sender As Object, e As RoutedEventArgs) Handles Me.LostFocus
        If evrovanRegistryKey IsNot Nothing AndAlso evrovanRegistryKey <> "" Then
            Registry.RegistryBool.SaveSetting(evrovanRegistrySection, evrovanRegistryKey, Me.IsExpanded)
        End If
    End Sub

End Class
