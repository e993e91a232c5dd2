' Exposes the core popup class through a constructor that takes its container control.
Imports Quatero.Basis.Registry
Public Class PopUp
    Inherits Quatero.Basis.FormsCore.PopUpCore

    Public Sub New(ByVal container As Control)
        MyBase.New(container)
    End Sub

End Class
