Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' Loaders of the settings pages, keyed by the class name each one loads.
''' </summary>
Public Class ClassLoaderCollection
    Inherits KeyedCollection(Of Object, ClassLoader)

    Protected Overrides Function GetKeyForItem(ByVal item As ClassLoader) As Object
        Return item.ClassName
    End Function
End Class
