''' <summary>
''' A tree entry's header made of a caption and a search-hit count (both text blocks); the settings
''' window reads the two from it when it searches the tree.
''' </summary>
Public Class NavigatorHeaderControl
    Inherits StackPanel
End Class
