''' <summary>
''' Holds one document's object ID, short label, date text and tree path, and the second constructor
''' sets only the ID.
''' </summary>
Public Class ELODokumentBase
    Public Property ObjectID As Integer
    Public Property Kurzbezeichnung As String
    Public Property Datum As String
    Public Property TreePath As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal nObjectID As Integer)
        ObjectID = nObjectID
    End Sub
End Class
