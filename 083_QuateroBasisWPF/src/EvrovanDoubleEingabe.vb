' Adds a text box that reformats its text as a number when it loses focus, using a dependency
' property for the decimal places (default 2) and one for digit grouping. Text that does not parse
' as a Double is cleared.
Imports System.Windows

Public Class EvrovanDoubleEingabe
    Inherits EvrovanTextBox

#Region "Prüfung auf einen gültigen Doublewert beim Verlassen"

    ''' <summary>
    ''' TryParse and FormatNumber both use the current culture. With 2 places, 3.14159 becomes 3.14;
    ''' a negative place count clears even a valid number.
    ''' </summary>
    Private Sub ValidateDouble()
        Dim objWert As Double
        If Double.TryParse(Me.Text, objWert) Then
            If EvrovanNachkommaStellen >= 0 Then
                Me.Text = FormatNumber(objWert, EvrovanNachkommaStellen, TriState.UseDefault, TriState.UseDefault, EvrovanGroupDigits)
            Else
                Me.Text = ""
            End If
        Else
            Me.Text = ""
        End If
    End Sub

#End Region ' Prüfung auf einen gültigen Doublewert beim Verlassen

    Private Sub MyBase_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LostFocus
        ValidateDouble()
    End Sub

    ''' <summary>
    ''' The default of 2 applies until the property is set or bound.
    ''' </summary>
    Public Shared ReadOnly EvrovanNachkommaStellenProperty As DependencyProperty = DependencyProperty.Register("EvrovanNachkommaStellen", GetType(Integer), GetType(EvrovanDoubleEingabe), New PropertyMetadata(2))

    Public Property EvrovanNachkommaStellen As Integer
        Get
            Return CInt(GetValue(EvrovanNachkommaStellenProperty))
        End Get
        Set(value As Integer)
            SetValue(EvrovanNachkommaStellenProperty, value)
        End Set
    End Property

    Public Shared ReadOnly EvrovanGroupDigitsProperty As DependencyProperty = DependencyProperty.Register("EvrovanGroupDigits", GetType(TriState), GetType(EvrovanDoubleEingabe), New PropertyMetadata(TriState.UseDefault))

    Public Property EvrovanGroupDigits As TriState
        Get
            ' The boxed TriState goes through Integer before the cast back to TriState.
            Return CType(CInt(GetValue(EvrovanGroupDigitsProperty)), TriState)
        End Get
        Set(value As TriState)
            SetValue(EvrovanGroupDigitsProperty, value)
        End Set
    End Property
End Class
