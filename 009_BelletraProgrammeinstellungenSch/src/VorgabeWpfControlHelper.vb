' Shared support for the settings-bound WPF controls. It formats their info text, and while a
' search hit should be shown it swaps the control's background for a marker brush, remembering the
' previous background to put back afterwards.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen

''' <summary>
''' Hilfsklasse für die Implementierung der Vorgabe-Schnittstelle auf WPF-Benutzerelement
''' </summary>
Public Class VorgabeWpfControlHelper
    Public Const MARKER_COLOR_CODE As String = "#FFFFF482"

    Private _Control As Windows.Controls.Control
    Private _DefaultBackgroud As Windows.Media.Brush
    Private _VorgabeSearchMarkerVisible As Boolean

    Public Property MarkerBrush As Windows.Media.Brush

    Public Sub New(Control As Windows.Controls.Control)
        _Control = Control
        MarkerBrush = New Windows.Media.BrushConverter().ConvertFrom(MARKER_COLOR_CODE)
    End Sub

    Public Shared Function FormatInfoText(VorgabeTyp As VorgabeType, VorgabeInfoText As String) As String
        ' The type's enum description is appended after two spaces in parentheses, so 'Abc'
        ' becomes 'Abc  (' + description + ')'.
        Return UtilString.NZ(VorgabeInfoText) & "  (" & UtilEnum.GetEnumDescription(VorgabeTyp) & ")"
    End Function

    Public Property VorgabeSearchMarkerVisible As Boolean
        Get
            Return _VorgabeSearchMarkerVisible
        End Get
        Set(value As Boolean)
            _VorgabeSearchMarkerVisible = value

            If _Control IsNot Nothing Then
                If _VorgabeSearchMarkerVisible Then
                    ' The background is captured on each switch-on and restored once on
                    ' switch-off; switching off with nothing captured changes nothing.
                    _DefaultBackgroud = _Control.Background
                    _Control.Background = _MarkerBrush
                Else
                    If _DefaultBackgroud Is Nothing = False Then
                        _Control.Background = _DefaultBackgroud
                        _DefaultBackgroud = Nothing
                    End If
                End If
            End If
        End Set
    End Property
End Class
