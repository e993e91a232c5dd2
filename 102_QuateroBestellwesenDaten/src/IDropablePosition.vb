''' <summary>
''' Describes an element with a parent row, a running number and links to its previous and next
''' neighbors.
''' </summary>
Public Interface IDropablePosition
    Property ParentPosition As clsDaten_BestellElemente_Anzeige_Row
    Property LaufendeNummer As Integer
    Property PrevPosition As IDropablePosition
    Property NextPosition As IDropablePosition
End Interface
