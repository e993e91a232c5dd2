''' <summary>
''' Observable list of three selectable exchange formats, each a clsZeilentyp pairing one of the
''' public constants 0 to 2 with its display label.
''' </summary>
Public Class clsGAEBAustauschformate
    Inherits System.Collections.ObjectModel.ObservableCollection(Of clsZeilentyp)

    Public Const GAEB90 As Integer = 0
    Public Const GAEB2000 As Integer = 1
    Public Const GAEBXML As Integer = 2


    Public Sub New()
        Add(New clsZeilentyp(GAEB90, "GAEB 90"))
        Add(New clsZeilentyp(GAEB2000, "GAEB 2000"))
        Add(New clsZeilentyp(GAEBXML, "GAEB XML"))
    End Sub
End Class
