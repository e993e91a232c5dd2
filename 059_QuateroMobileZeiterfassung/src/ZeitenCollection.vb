''' <summary>
''' A list of Zeiten items with the standard Collection behaviour and nothing added.
''' </summary>
Public Class ZeitenCollection
    Inherits ObjectModel.Collection(Of Zeiten)

End Class
