' STAND-IN: the ELO archive client program ELO32.EXE (ELO can't be had here). The parts start it
' through WScript.Shell.Run before they create its automation object (Archiv.vb). That object
' works in the caller's process on the archive's folders, so the program has nothing to do and
' ends at once.
Namespace Global.EloClient

    Module Programm

        Sub Main()
        End Sub

    End Module

End Namespace
