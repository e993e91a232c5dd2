''' <summary>
''' SaveNone is zero, so a default, unset value means nothing is saved.
''' </summary>
Public Enum EvrovanSplitContainerSaveOption
    SaveNone
    SaveSplitterWidht
End Enum
