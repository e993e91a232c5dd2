''' <summary>
''' Carries an object ID, short name, text date and tree path; the second constructor presets only
''' ObjectID.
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
