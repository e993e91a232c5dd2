Option Explicit On
Option Infer On
Option Strict On

Partial Public Module Globals

    Partial Public Class ControlsCore

    End Class

End Module
