' Collection of volume discount UI items that can hand out the next free numeric ID.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Public Class StaffelrabatteUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of StaffelrabatteUIModel)

    ''' <summary>
    ''' Returns one more than the highest ID among the items. Null items are skipped. For IDs 3 and
    ''' 7 the result is 8, and an empty list gives 1.
    ''' </summary>
    Public Function GetNewStaffelrabattID() As Integer
        Dim rowID As Integer = 0
        For Each item As StaffelrabatteUIModel In Items
            If item IsNot Nothing Then
                Dim itemID As Integer = UtilString.Num1(item.ID)
                If itemID > rowID Then rowID = itemID
            End If
        Next
        rowID += 1
        Return rowID
    End Function

End Class
