#Region " MapsLocationCollection "

''' <summary>
''' Auflistung von Adressenstandorten
''' </summary>
Public Class MapsLocationCollection
    Inherits Collections.ObjectModel.Collection(Of MapsLocation)

End Class

#End Region
