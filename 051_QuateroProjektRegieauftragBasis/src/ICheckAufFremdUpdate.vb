''' <summary>
''' Single-method contract: implementers run CheckAufFremdUpdate with no arguments and no result.
''' </summary>
Public Interface ICheckAufFremdUpdate
    Sub CheckAufFremdUpdate()
End Interface
