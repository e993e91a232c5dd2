Imports System.Windows.Forms

''' <summary>
''' RadioButton-Erweiterung - Übergabe weitere Eigenschaften
''' </summary>
Public Class EvrovanRadioButton
    Inherits RadioButton
    ''' <summary>
    ''' Holds an extra integer for callers. It starts at 0, and the RadioButton base never reads it.
    ''' </summary>
    Private m_EvrovanRadionButtonValue As Integer
    
    ''' <summary>
    ''' weitere Eigenschaft für RadionButton
    ''' </summary>
    Public Property EvrovanRadionButtonValue() As Integer
        Get
            Return Me.m_EvrovanRadionButtonValue
        End Get
        Set(ByVal value As Integer)
            Me.m_EvrovanRadionButtonValue = value
        End Set
    End Property
End Class
