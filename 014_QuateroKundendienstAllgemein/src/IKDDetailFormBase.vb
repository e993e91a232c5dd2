''' <summary>
''' Declares two parameterless operations a detail form implements: RefreshAfterCancel and
''' Speichern.
''' </summary>
Public Interface IKDDetailFormBase
    Sub RefreshAfterCancel()
    Sub Speichern()
End Interface
