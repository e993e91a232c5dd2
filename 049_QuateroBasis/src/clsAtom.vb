''' <summary>
''' Holds one value of a formula together with flags telling what kind it is. Each constructor
''' stores its argument in Wert and sets the matching flag: text sets IsString only when asked to,
''' Integer and Double set IsNum, and Date sets IsDate. WertString and WertDouble read and write the
''' same Wert and convert it on each read.
''' </summary>
Public Class clsAtom
    Public Property IsDate As Boolean
    Public Property IsNum As Boolean
        Get
            Return Me.blnIsNumeric
        End Get
        Set(value As Boolean)
            Me.blnIsNumeric = value
        End Set
    End Property
    Private blnIsNumeric As Boolean
    Public Property IsString As Boolean
    Public Property WertString As String
        Get
            Return CType(Me.Wert, String)
        End Get
        Set(ByVal value As String)
            Me.Wert = value
        End Set
    End Property
    Public Property WertDouble As Double
        Get
            ' Conversion happens on every read, so text in Wert that is not a number throws here.
            Return CType(Me.Wert, Double)
        End Get
        Set(ByVal value As Double)
            Me.Wert = value
        End Set
    End Property
    Public Overridable Property Wert As Object
    Public Sub New(ByVal S As String)
        Me.New(S, False)
    End Sub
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
    ''' <summary>
    ''' For a computed value whose type shows only at run time: stored as the constructor for that
    ''' type would store it (text, date, otherwise a number).
    ''' </summary>
    Public Sub New(ByVal S As Object)
        ' Overload resolution picks this only for an argument typed Object; Nothing is neither
        ' Date nor String, so it ends up flagged numeric.
        Me.Wert = S
        If TypeOf S Is Date Then
            Me.IsDate = True
        ElseIf Not TypeOf S Is String Then
            Me.blnIsNumeric = True
        End If
    End Sub
End Class
