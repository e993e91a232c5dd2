Imports System.Collections.ObjectModel

Public Class ArtikelBaumCollection
    Inherits KeyedCollection(Of Long, Artikel2Baum)
    ' wie Collection ABER
    ' Manche Werte werden Aufgrund eines Treeview´s 

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The collection starts with this single item.
    ''' </summary>
    Public Sub New(ByVal nArtikelBaum As Artikel2Baum)
        MyBase.Add(nArtikelBaum)
    End Sub


    ''' <summary>
    ''' Items are keyed by item number, so adding a second item with the same number fails.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(ByVal item As Artikel2Baum) As Long
        Return item.ArtikelIdent
    End Function

End Class
