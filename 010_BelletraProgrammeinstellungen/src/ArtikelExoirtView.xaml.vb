''' <summary>
''' Declares the code-behind class for a view and adds no members of its own.
''' </summary>
Public Class ArtikelExoirtView

End Class
