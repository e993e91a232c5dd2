''' <summary>
''' The articles one import object has found and added, in the order they came.
''' </summary>
Public Class clsArtikelImportResultCollection
    Inherits List(Of clsBaseLiBraSArtikel)
End Class
