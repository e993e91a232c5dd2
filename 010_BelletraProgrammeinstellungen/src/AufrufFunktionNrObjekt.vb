Imports Quatero.Basis.WPF

''' <summary>
''' One import format of the import settings (its number as ID, its name as Bezeichnung).
''' </summary>
Public Class AufrufFunktionNrObjekt
    Inherits EvrovanUIModelBase

    Public Property ID As String
    Public Property Bezeichnung As String

End Class
