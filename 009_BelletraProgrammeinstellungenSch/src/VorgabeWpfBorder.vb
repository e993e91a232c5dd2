' A Border that joins the settings-control contract only for its info text and search
' highlighting, and never stores a value, since SaveVorgabewert is empty. LoadVorgabewert looks up
' the definition by key, type and section. It takes the definition's info text only when none is
' set yet, formats it, and attaches the mouse handlers the caller passes in. The info text lives
' in one of two stores, chosen by VorgabeAnsichtExist. Turning the search marker on saves the
' current border brush and thickness and draws a thick marker border. Turning it off puts the
' saved values back.
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows
Imports System.ComponentModel
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports System.Windows.Input
Imports System.Runtime.CompilerServices
Public Class VorgabeWpfBorder
    Inherits Border
    Implements IVorgabeWpfControl

    ''' <summary>
    ''' Registered under the name VorgabeInfoText with a Nothing default. The info text is kept here
    ''' only while VorgabeAnsichtExist is True.
    ''' </summary>
    Public Shared ReadOnly VorgabeAnsichtValueProperty As DependencyProperty = DependencyProperty.Register(NameOf(VorgabeInfoText), GetType(String),
                                                                                                           GetType(VorgabeWpfBorder), New PropertyMetadata(Nothing))

    Private _DefaultBorderBrush As Brush
    ''' <summary>
    ''' Thickness is a structure and cannot be Nothing, so this flag records whether
    ''' _DefaultBorderThickness holds a saved value that still has to be restored.
    ''' </summary>
    Private _DefaultBorderThicknessSaved As Boolean
    Private _DefaultBorderThickness As Thickness
    Private _VorgabeSearchMarkerVisible As Boolean
    Public Sub New()
        MyBase.New()
        ' Starts with the plain backing property as the info text store. Setting the flag later
        ' switches both getter and setter to the dependency property.
        VorgabeAnsichtExist = False
    End Sub
    Public Property VorgabeAnsichtExist As Boolean
    Public Property VorgabeDefaultValue As String Implements IVorgabeWpfControl.VorgabeDefaultValue
    ''' <summary>
    ''' Holds the info text while VorgabeAnsichtExist is False; this value is returned unformatted.
    ''' </summary>
    Public Property _VorgabeInfoText As String
    Public Property VorgabeInfoText As String Implements IVorgabeWpfControl.VorgabeInfoText
        Get
            If VorgabeAnsichtExist Then
                ' Formatting is applied on every read in this branch, so the value held in the
                ' dependency property stays raw.
                Return VorgabeWpfControlHelper.FormatInfoText(VorgabeTyp, GetValue(VorgabeAnsichtValueProperty))
            Else
                Return _VorgabeInfoText
            End If
        End Get
        Set
            If VorgabeAnsichtExist Then
                SetValue(VorgabeAnsichtValueProperty, Value)
            Else
                _VorgabeInfoText = Value
            End If
        End Set
    End Property

    Public Property VorgabeKey As String Implements IVorgabeWpfControl.VorgabeKey
    Public Property VorgabeRegistrySection As RegistrySection Implements IVorgabeWpfControl.VorgabeRegistrySection
    Public Property VorgabeTyp As VorgabeType Implements IVorgabeWpfControl.VorgabeTyp

    Public Property VorgabeSearchMarkerVisible As Boolean Implements IVorgabeWpfControl.VorgabeSearchMarkerVisible
        Get
            Return _VorgabeSearchMarkerVisible
        End Get
        Set
            _VorgabeSearchMarkerVisible = Value
            ' Saves brush and thickness before overwriting them, so the Else branch can restore
            ' the look the border had before the marker.
            If _VorgabeSearchMarkerVisible Then
                _DefaultBorderBrush = BorderBrush
                _DefaultBorderThicknessSaved = True
                ' Copies each side, so restoring gives back exactly the earlier per-side widths,
                ' e.g. Top 0, Left 1, Right 1, Bottom 0.
                _DefaultBorderThickness = New Thickness With {.Top = BorderThickness.Top,
                                                                            .Left = BorderThickness.Left,
                                                                            .Right = BorderThickness.Right,
                                                                            .Bottom = BorderThickness.Bottom}
                ' A fixed colour string parsed by BrushConverter, with a uniform border 2 units
                ' wide on every side.
                BorderBrush = New BrushConverter().ConvertFrom("#FFFFF482")
                BorderThickness = New Thickness With {.Top = 2,
                                                      .Left = 2,
                                                      .Right = 2,
                                                      .Bottom = 2}
            Else
                ' Restores only what was saved, then clears the saved state, so a second False
                ' does not overwrite a brush or thickness set in the meantime.
                If _DefaultBorderBrush IsNot Nothing Then
                    BorderBrush = _DefaultBorderBrush
                    _DefaultBorderBrush = Nothing
                End If
                If _DefaultBorderThicknessSaved Then
                    BorderThickness = New Thickness With {.Top = _DefaultBorderThickness.Top,
                                                          .Left = _DefaultBorderThickness.Left,
                                                          .Right = _DefaultBorderThickness.Right,
                                                          .Bottom = _DefaultBorderThickness.Bottom}
                    _DefaultBorderThicknessSaved = False
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The definition's info text is used only when none was set beforehand, e.g. in XAML. Without
    ''' a key nothing is looked up, but the handlers are still attached. Each call adds the handlers
    ''' again, so calling it twice makes them fire twice.
    ''' </summary>
    Public Sub LoadVorgabewert(MouseEnterEvent As MouseEventHandler, MouseLeaveEvent As MouseEventHandler) Implements IVorgabeWpfControl.LoadVorgabewert
        If UtilString.IsStringLeer(VorgabeKey) = False Then
            With VorgabeDefinition.GetDefinition(VorgabeKey, VorgabeTyp, VorgabeRegistrySection)
                If VorgabeInfoText Is Nothing Then
                    VorgabeInfoText = .VorgabeInfoText
                End If
                If UtilString.IsStringLeer(VorgabeInfoText) = False Then
                    VorgabeInfoText = VorgabeWpfControlHelper.FormatInfoText(VorgabeTyp, VorgabeInfoText)
                End If
            End With
        End If

        AddHandler MouseEnter, MouseEnterEvent
        AddHandler MouseLeave, MouseLeaveEvent
    End Sub

    ''' <summary>
    ''' Empty because a border has no user value to persist.
    ''' </summary>
    Public Sub SaveVorgabewert() Implements IVorgabeWpfControl.SaveVorgabewert

    End Sub

End Class
