''' <summary>
''' A position list is walked in the order of its items (For Each over the list).
''' </summary>
Partial Public MustInherit Class clsBasePositionCollection
    Implements IEnumerable

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return DirectCast(Items, IEnumerable).GetEnumerator()
    End Function
End Class
