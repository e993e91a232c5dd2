Imports Quatero.Basis.WPF

''' <summary>
''' One action type of the goods-receipt wizard list.
''' </summary>
Public Class AktionTypObjekt
    Inherits EvrovanUIModelBase

End Class
