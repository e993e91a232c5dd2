''' <summary>
''' Data holder for one hierarchy-level row: its level, the row's own alternative and eventual
''' flags, and its running number. clsPositionCheck.SetKennung creates one for each row whose type
''' ranks above Z_Pos and adds it to objColHStufen. The constructor fills all four properties, which
''' also have public setters.
''' </summary>
Public Class clsPositionCheckHInfo
    Private strLfdNummer As String
    Private blnAlternativ As Boolean
    Private blnEventual As Boolean

    Public Property Alternativ As Boolean
        Get
            Return blnAlternativ
        End Get
        Set(value As Boolean)
            blnAlternativ = value
        End Set
    End Property

    Public Property Eventual As Boolean
        Get
            Return blnEventual
        End Get
        Set(value As Boolean)
            blnEventual = value
        End Set
    End Property

    Public Property LfdNummer As String
        Get
            Return strLfdNummer
        End Get
        Set(value As String)
            strLfdNummer = value
        End Set
    End Property

    Public Property HStufe As Integer
        Get
            Return intHStufe
        End Get
        Set(value As Integer)
            intHStufe = value
        End Set
    End Property

    Private intHStufe As Integer

    Public Sub New(HStufe As Integer, Alternativ As Boolean, Eventual As Boolean, LfdNummer As String)
        Me.Alternativ = Alternativ
        Me.Eventual = Eventual
        Me.LfdNummer = LfdNummer
        Me.HStufe = HStufe
    End Sub

End Class
