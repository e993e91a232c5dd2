' Defines a typed observable collection and a plain holder class for article evaluation choices.
' The holder carries article id, voucher flag, type code, account number and voucher options as
' auto-properties that raise no change notifications of their own.
Imports Quatero.Basis.WPF

Public Class ArtikelAuswertungAuswahlUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of ArtikelAuswertungAuswahlObjekt)

End Class

Public Class ArtikelAuswertungAuswahlObjekt
    Inherits EvrovanUIModelBase

    Public Property Artikelident As Long
    Public Property isGutschein As Boolean
    Public Property Typ As Byte
    Public Property KontoNummer As String
    Public Property isAutomatik_Konto As Boolean
    Public Property isAufladenMöglich As Boolean
    Public Property VollständigEinlösen As Boolean
    Public Property GutscheinAnbieter As Byte

End Class
