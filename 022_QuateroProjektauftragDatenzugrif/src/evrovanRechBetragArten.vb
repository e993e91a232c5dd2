' Keeps a fixed list of amount types in an observable collection, each pairing a byte key with a
' display label. The constructor fills four entries, with keys 0, 2, 3 and 4.
Imports Quatero.Basis.Datentypen
Imports System.Collections.ObjectModel

Public Class evrovanRechBetragArten
    Public Property Arten As ObservableCollection(Of RechBetragArt)

    Public Sub New()
        Arten = New ObservableCollection(Of RechBetragArt)
        Arten.Add(New RechBetragArt(0, "mit MWSt"))
        Arten.Add(New RechBetragArt(2, "inkl. MWSt"))
        Arten.Add(New RechBetragArt(3, "Ohne MWSt"))
        Arten.Add(New RechBetragArt(4, "§ 13b"))
    End Sub

    Public Class RechBetragArt
        Public Property Key As Byte
        ''' <summary>
        ''' Views the byte Key as an Integer. The setter narrows the value back to Byte, so only 0
        ''' to 255 can be held.
        ''' </summary>
        Public Property KeyInt() As Integer
            Get
                Return Key
            End Get
            Set(value As Integer)
                Key = value
            End Set
        End Property
        Public Property Bezeichnung As String
        Public Sub New(AKey As Byte, Bez As String)
            Key = AKey
            Bezeichnung = Bez
        End Sub
    End Class

End Class
