' Keeps a slider's value in a registry setting named by evrovanRegistrySection and
' evrovanRegistryKey through RegistryDouble. The value is read when the key is set and when the
' control loads, unless Shift is held. It is written back on losing focus, on unloading, and under
' the old key whenever the key changes. Option Compare Text makes the string comparisons below
' ignore case.
Option Compare Text

Imports System.Windows
Imports System.Windows.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Basis.IxmeTo
Imports System.Windows.Input

Public Class evrovanSlider
    Inherits Slider

    'Lesen der Controls Eigenschaften
    Public Shared ReadOnly evrovanRegistryKeyProperty As DependencyProperty = _
        DependencyProperty.Register("evrovanRegistryKey", GetType(String), GetType(evrovanSlider), New PropertyMetadata("", AddressOf evrovanRegistryKeyPropertyChanged))
    Public Shared ReadOnly evrovanRegistrySectionProperty As DependencyProperty = _
        DependencyProperty.Register("evrovanRegistrySection", GetType(RegistrySection), GetType(evrovanSlider))

    'Lesen der Eigenschaften aus dem Control
    Public Property evrovanRegistrySection() As RegistrySection
        Get
            Return GetValue(evrovanRegistrySectionProperty)
        End Get
        Set(ByVal value As RegistrySection)
            SetValue(evrovanRegistrySectionProperty, value)
        End Set
    End Property

    Public Property evrovanRegistryKey() As String
        Get
            Return GetValue(evrovanRegistryKeyProperty)
        End Get
        Set(ByVal value As String)
            SetValue(evrovanRegistryKeyProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The current value is first stored under the old key, then the new key's setting is read.
    ''' Switching from "A" to "B" saves under A and loads B. The section is taken as it stands at
    ''' that moment, so it must be set before the key.
    ''' </summary>
    Private Shared Sub evrovanRegistryKeyPropertyChanged(ByVal source As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim targetTextBox As evrovanSlider = source

        If e.OldValue <> "" Then
            RegistryDouble.SaveSetting(targetTextBox.evrovanRegistrySection, e.OldValue, targetTextBox.Value, 1)
        End If

        'Lesen des Wertes aus der Registry ( Bei Shift nicht )
        If e.NewValue <> "" AndAlso UtilDienst.IsShiftPressed() = False Then
            targetTextBox.Value = RegistryDouble.GetSetting(targetTextBox.evrovanRegistrySection, e.NewValue, 1)
        End If
    End Sub

    Private Sub evrovanSlider_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' If reading the setting throws, the slider falls back to a value of 1.
        If evrovanRegistryKey.ToString <> "" AndAlso UtilDienst.IsShiftPressed() = False Then
            Try
                Me.Value = RegistryDouble.GetSetting(evrovanRegistrySection, evrovanRegistryKey, 1)
            Catch ex As Exception
                Me.Value = 1
            End Try
        End If
    End Sub

    Private Sub evrovanSlider_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.LostFocus
        If evrovanRegistryKey <> "" Then
            ' Save failures are swallowed, so losing focus or unloading never raises an error
            ' here.
            Try
                RegistryDouble.SaveSetting(evrovanRegistrySection, evrovanRegistryKey, Me.Value, 1)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub evrovanSlider_Unloaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Unloaded
        If evrovanRegistryKey <> "" Then
            Try
                RegistryDouble.SaveSetting(evrovanRegistrySection, evrovanRegistryKey, Me.Value, 1)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub evrovanSlider_MouseWheel(ByVal sender As Object, ByVal e As MouseWheelEventArgs) Handles Me.MouseWheel
        ' A wheel Delta of 120 moves the value by 0.12, and scrolling down gives a negative Delta.
        ' The Slider keeps the result within Minimum and Maximum.
        Value = Value + e.Delta / 1000
    End Sub

End Class
