''' <summary>
''' Lagert elementare Daten in einer Klassenvariablen
''' </summary>
Public Class clsAtom
    ''' <summary>
    ''' The type flags are fixed by whichever constructor ran; assigning Wert, WertString or
    ''' WertDouble later leaves all three unchanged.
    ''' </summary>
    Public Property IsDate As Boolean
    Private blnIsNumeric As Boolean
    Public Property IsNum() As Boolean
        Get
            Return Me.blnIsNumeric
        End Get
        Set(ByVal value As Boolean)
            Me.blnIsNumeric = value
        End Set
    End Property
    Public Property IsString As Boolean

    Public Property WertString As String
        Get
            Return CStr(Me.Wert)
        End Get
        Set(value As String)
            Wert = value
        End Set
    End Property


    Public Property WertDouble As Double
        Get
            ' CDbl converts the stored object on each read, so a string that is not a number
            ' throws InvalidCastException.
            Return CDbl(Me.Wert)
        End Get
        Set(value As Double)
            Wert = value
        End Set
    End Property
    Public Overridable Property Wert As Object

    Public Sub New(ByVal S As String)
        Me.New(S, False)
    End Sub
    ''' <summary>
    ''' Strings are never flagged numeric, and IsString is set only when the caller passes True.
    ''' </summary>
    Public Sub New(ByVal S As String, ByVal IsString As Boolean)
        Me.Wert = S
        Me.IsString = IsString
        Me.blnIsNumeric = False
    End Sub


    Public Sub New(ByVal S As Double)
        Me.Wert = S
        Me.blnIsNumeric = True
    End Sub
    Public Sub New(ByVal S As Integer)
        Me.Wert = S
        Me.blnIsNumeric = True
    End Sub
    Public Sub New(ByVal S As Date)
        Me.Wert = S
        Me.IsDate = True
    End Sub
End Class
