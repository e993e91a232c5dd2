''' <summary>
''' Holds clsEAN values in an array grown by one slot per AddArtikelEAN, so Count is 0 until the
''' first add. Item never throws on a bad index: when the collection is empty or the index is out of
''' range, it returns a new clsEAN built from an empty string. A failed add is silently ignored.
''' </summary>
<System.Serializable()> _
Public Class clsArtikelEANCollection

    Private objCol() As clsEAN

    Public ReadOnly Property Count() As Integer
        Get
            If objCol Is Nothing Then
                Count = 0
            Else
                Count = objCol.Length
            End If
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal I As Integer) As clsEAN
        Get
            If objCol Is Nothing Then
                Return New clsEAN("")
            Else
                If objCol.Count > 0 And objCol.Count > I And I >= 0 Then
                    Return objCol(I)
                Else
                    Return New clsEAN("")
                End If
            End If
        End Get
    End Property

    Public Sub AddArtikelEAN(ByVal P As clsEAN)
        Try
            If objCol Is Nothing Then
                ReDim objCol(0)
            Else
                ReDim Preserve objCol(objCol.Count)
            End If
            objCol(objCol.Count - 1) = P
        Catch ex As Exception
            Return
        End Try
    End Sub

End Class
