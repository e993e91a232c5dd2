''' <summary>
''' Numbering is implicit from zero, so reordering the members changes their underlying values.
''' </summary>
Public Enum EvrovanDataGridViewSaveOption
    SaveAll
    SaveColWidth
    SaveColWidthAndOrder
    SaveColWidthAndVisible
    SaveNone
End Enum
