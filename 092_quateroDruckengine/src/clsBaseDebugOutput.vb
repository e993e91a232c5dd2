''' <summary>
''' Adds nothing of its own; every member comes from clsProgVars.
''' </summary>
Public Class clsBaseDebugOutput
    Inherits clsProgVars
End Class
