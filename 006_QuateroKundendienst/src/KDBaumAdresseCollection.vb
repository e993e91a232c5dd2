' Keyed collection of KDBaumAdresse objects looked up by their Nummer; KeyedCollection throws when
' a second item with the same Nummer is added.
Imports System.Collections.ObjectModel

Public Class KDBaumAdresseCollection
    Inherits KeyedCollection(Of Integer, KDBaumAdresse)

#Region " Constructors "

    Public Sub New()
    End Sub
    Public Sub New(ByVal nKDBaumAdr As KDBaumAdresse)
        Me.Add(nKDBaumAdr)
    End Sub

#End Region

    Protected Overrides Function GetKeyForItem(ByVal item As KDBaumAdresse) As Integer
        Return item.Nummer
    End Function

End Class
