''' <summary>
''' Holds a number and a search name as a plain, settable pair.
''' </summary>
Public Class Personal_Struct_cbo
    Public Property Nummer As Integer
    Public Property SuchName As String
    Public Sub New()

    End Sub
End Class
