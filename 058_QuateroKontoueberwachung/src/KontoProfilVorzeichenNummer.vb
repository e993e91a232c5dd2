' Holds sign/number string pairs in a collection keyed by the number's integer value.
Option Explicit On
Option Infer On
Option Strict On

Public Class KontoProfilVorzeichenNummer

    Public Property Vorzeichen As String
    Public Property Nummer As String

    Public Sub New(nVorzeichen As String, nNummer As String)

        Me.Vorzeichen = nVorzeichen
        Me.Nummer = nNummer

    End Sub

End Class

Public Class KontoProfilVorzeichenNummerCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, KontoProfilVorzeichenNummer)

    ' Constructor.
    Public Sub New()
        MyBase.New()

    End Sub

    Protected Overrides Function GetKeyForItem(ByVal item As KontoProfilVorzeichenNummer) As Integer

        ' A non-numeric Nummer makes the cast throw; "7" and "07" give the same key, so adding
        ' both throws.
        Return CType(item.Nummer, Integer)

    End Function

End Class
