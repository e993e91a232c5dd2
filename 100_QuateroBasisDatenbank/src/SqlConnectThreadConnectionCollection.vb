Imports System.Collections.ObjectModel
Imports System.Data.SqlClient

Public Class SqlConnectThreadConnectionCollection
    Inherits KeyedCollection(Of Integer, SqlConnectThreadConnection)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Liefert die ID des ThreadID des ThreadConnection-Objekts
    ''' </summary>
    ''' <param name="item">Item, von dem die ID ermittelt werden soll</param>
    ''' <returns>ThreadID</returns>
    Protected Overrides Function GetKeyForItem(ByVal item As SqlConnectThreadConnection) As Integer
        Return item.ThreadID
    End Function
End Class
