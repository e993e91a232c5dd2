Imports Quatero.Basis.WPF

''' <summary>
''' One entry of the title search list of the external bibliography page.
''' </summary>
Public Class TitelSucheObjekt
    Inherits EvrovanUIModelBase

End Class
