''' <summary>
''' Holds DruckSortierung, which pairs a field name with an ascending or descending direction to
''' describe a sort order.
''' </summary>
Public Class KDDruckProviderBasis
    Public Class DruckSortierung
        Public Property SortFeldName() As String
        Public Property SortRichtung() As SortRichtungOption

        Public Sub New()

        End Sub

        Public Sub New(nSortFeldName As String, nSortRichtung As SortRichtungOption)
            Me.SortFeldName = nSortFeldName
            Me.SortRichtung = nSortRichtung
        End Sub

        Enum SortRichtungOption
            ASC
            DESC
        End Enum
    End Class
End Class
