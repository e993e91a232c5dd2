''' <summary>
''' One choice of a fixed selection list (the pages' combo boxes show Bezeichnung and store ID).
''' </summary>
Public Class TestObjekt

    Public Property ID As String
    Public Property Bezeichnung As String

End Class
