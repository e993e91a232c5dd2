''' <summary>
''' Keeps strings in a growing array whose single empty slot means "no items yet". Add strips
''' tag-like markup and fills that placeholder before growing the array. Count, Item and toArray all
''' read the same array, and clearCollection drops it until Count or Add creates a new one.
''' </summary>
<Serializable()> _
Public Class clsBaseCollection
    Private objCol() As String
    Public ReadOnly Property Count() As Integer
        Get
            If objCol Is Nothing Then
                ReDim objCol(0)
            End If
            ' Never zero: a new or cleared collection reports 1 because of its empty placeholder
            ' slot.
            Return objCol.Length
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal I As Integer) As String
        Get
            If objCol Is Nothing Then
                Return String.Empty
            Else
                If objCol.Count > 0 And objCol.Count > I Then
                    Return objCol(I)
                Else
                    Return String.Empty
                End If
            End If
        End Get
    End Property
    Public Sub Add(ByVal str As String)
        Try
            If objCol Is Nothing Then
                ReDim objCol(0)
            Else
                If objCol.Length = 1 And objCol(0) Is Nothing Then
                    ReDim objCol(0)
                Else
                    ' Count on an array equals its length, so the upper bound rises by exactly
                    ' one.
                    ReDim Preserve objCol(objCol.Count)
                End If
            End If

            ' Removes everything from "<" to the nearest ">", so "<b>Titel</b>" becomes "Titel". A
            ' Nothing input throws here, the exception is swallowed, and the new slot stays
            ' Nothing.
            objCol(objCol.Count - 1) = System.Text.RegularExpressions.Regex.Replace(str, "<.*?>", "")

        Catch ex As Exception

        End Try
    End Sub

    Public Sub New()
        ReDim objCol(0)
    End Sub
    Public Function toArray() As String()
        If objCol Is Nothing Then
            Return Nothing
        Else
            Return objCol
        End If
    End Function

    Public Sub clearCollection()
        objCol = Nothing
    End Sub
End Class
