' Contract that exposes a position collection and takes change notifications with a sender and the
' selected count or the linked selected count.
Imports Quatero.Basis.evrovanProjektauftrag

Public Interface IPosZusammenstellen
    Property PositionenCollection As clsBasePositionCollection
    Sub AnzahlSelected1Changed(Sender As Object, AnzahlGewählt As Integer)
    Sub AnzahlLinkedPositionenGewaehltChanged(Sender As Object, AnzahlGewählt As Integer)
End Interface
