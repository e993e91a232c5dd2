''' <summary>
''' Keeps an ordered list of cls4BitAutor entries in an array that starts as Nothing and grows by
''' one slot on each add. The index reader hands back a fresh entry with an empty name instead of
''' failing when the list is empty or the index is at or past Count.
''' </summary>
<Serializable> _
Public Class clsAutorenCollection
    Private objCol() As cls4BitAutor

    Public ReadOnly Property Count() As Integer
        Get
            If objCol Is Nothing Then
                Return 0
            Else
                Return objCol.Length
            End If
        End Get
    End Property

    Default Property Item(ByVal intI As Integer) As cls4BitAutor
        Get
            If objCol Is Nothing Then
                Return New cls4BitAutor("")
            Else
                If objCol.Count > 0 And objCol.Count > intI Then
                    Return objCol(intI)
                Else
                    Return New cls4BitAutor("")
                End If
            End If
        End Get
        Set(ByVal Value As cls4BitAutor)
            ' The setter ignores the index and appends, so col(0) = a adds a new entry rather than
            ' replacing the first one.
            Add(Value)
        End Set
    End Property

    Public Overloads Sub Add(ByVal Autor As cls4BitAutor)
        Try
            If objCol Is Nothing Then
                ReDim objCol(0)
            Else
                ' Grows by one: with 3 authors, ReDim gives indexes 0 to 3 and the new one goes to
                ' index 3.
                ReDim Preserve objCol(objCol.Count)
            End If
            objCol(objCol.Count - 1) = Autor
        Catch ex As Exception
        End Try
    End Sub

    Public Overloads Sub Add(ByVal Name As String)
        Add(New cls4BitAutor(Name))
    End Sub

    Public Overloads Sub Add(ByVal Name As String, ByVal Key As String)
        Add(New cls4BitAutor(Name, Key))
    End Sub

    Public Sub New()

    End Sub

    Public Sub New(ByVal Name As String)
        Add(Name)
    End Sub

    Public Sub New(ByVal Name As String, ByVal Key As String)
        Add(Name, Key)
    End Sub


End Class
