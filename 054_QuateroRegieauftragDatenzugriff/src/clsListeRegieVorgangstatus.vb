' Supplies the fixed list of Regie document statuses as number/text pairs in an observable
' collection for binding. The list order does not follow the numbers: status 8 comes second, right
' after 0.
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Collections.ObjectModel
''' <summary>
''' Plain pair of a status number and its display text, without change notification.
''' </summary>
Public Class clsRegieStatus
    Public Property StatusNr As Integer
    Public Property StatusText As String
    Public Sub New(ByVal AStatusNr As Integer, ByVal AStatusText As String)
        StatusNr = AStatusNr
        StatusText = AStatusText
    End Sub
End Class

Public Class clsListeRegieVorgangstatus
    Inherits ObservableCollection(Of clsRegieStatus)
    Public Sub New()
        MyBase.New()
        Me.Add(New clsRegieStatus(0, "Angebot"))
        Me.Add(New clsRegieStatus(8, "Auftrag"))
        Me.Add(New clsRegieStatus(1, "Rechnung"))
        Me.Add(New clsRegieStatus(2, "Lieferschein"))
        Me.Add(New clsRegieStatus(3, "Sammelrechnung"))
        Me.Add(New clsRegieStatus(4, "Gutschrift"))
        Me.Add(New clsRegieStatus(5, "Arbeitsauftrag"))
        Me.Add(New clsRegieStatus(6, "Wartungsauftrag"))
        Me.Add(New clsRegieStatus(7, "Wartungsrechnung"))
    End Sub

End Class
