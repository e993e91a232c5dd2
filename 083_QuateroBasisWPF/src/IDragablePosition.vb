Imports Quatero.Basis.Datentypen

''' <summary>
''' A position shown in a list that can be moved by drag and drop (clsDragDrop): the drop marks
''' before and after it and the move mark are shown through these visibilities.
''' </summary>
Public Interface IDragablePosition
    Property ParentPositionCollection As clsBasePositionCollection
    Property InsertBeforeVisibility As Visibility
    Property InsertAfterVisibility As Visibility
    Property DragDropMoveVisibility As Visibility
End Interface
