''' <summary>
''' Declares four debug message levels and a contract to reset and append messages.
''' </summary>
Public Enum TypDebugMeldungsArt
    ErrorMsg = 1
    Info = 2
    DetailInfo = 3
    SuperDetail = 4
End Enum
Public Interface IDebugOutput

    Sub Init()
    Sub AddDebug(ByVal Level As TypDebugMeldungsArt, ByVal Text As String)

End Interface
