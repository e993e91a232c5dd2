''' <summary>
''' Address detail forms shown in AdrMain implement this: the main window hands their edits on
''' before it saves and lets them reload after a cancel.
''' </summary>
Public Interface IAdrDetailForm
    Sub SetDataChangesToMain()
    Sub RefreshAfterCancel()
End Interface
