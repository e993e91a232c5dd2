' Subclass of BilderCore that passes an optional component container to its base.
Imports Quatero.Basis.FormsCore
Public Class Bilder
    Inherits BilderCore
    Public Sub New()
    End Sub
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyBase.New(container)
    End Sub
End Class
