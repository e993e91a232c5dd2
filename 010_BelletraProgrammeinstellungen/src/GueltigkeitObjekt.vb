''' <summary>
''' Plain data holder with two settable string properties, DBBezeichnung and Bezeichnung, and no
''' logic.
''' </summary>
Public Class GueltigkeitObjekt

    Public Property DBBezeichnung As String
    Public Property Bezeichnung As String

End Class
