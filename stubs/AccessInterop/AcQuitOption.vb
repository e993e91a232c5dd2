' STAND-IN (part of the Access Application stand-in): Quit with the save option the callers pass.
Namespace Global.Microsoft.Office.Interop.Access

    Public Enum AcQuitOption
        acQuitPrompt = 0
        acQuitSaveAll = 1
        acQuitSaveNone = 2
    End Enum

    Partial Public Class Application
        ''' <summary>Closes as Quit() does; the stand-in has nothing to save.</summary>
        Public Sub Quit(ByVal [Option] As AcQuitOption)
            Quit()
        End Sub
    End Class

End Namespace
