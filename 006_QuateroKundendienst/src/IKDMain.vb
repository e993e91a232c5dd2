''' <summary>
''' Declares one settable flag, UngenaueSuche, that implementing main forms expose.
''' </summary>
Public Interface IKDMain

#Region "Properties"

    Property UngenaueSuche As Boolean

#End Region 'Properties

End Interface
