''' <summary>
''' Describes the display columns of a measurement table per MakroID and a list type that holds
''' them.
''' </summary>
Public Class KDMesswerteSpalte

#Region "Eigenschaften"

    Public Property MakroID As Integer
    Public Property SpaltenNr As Integer
    Public Property SpaltenName As String
    Public Property Bezeichnung As String
    Public Property Visible As Boolean

#End Region

End Class

Public Class KDMesswerteSpalteCollection
    Inherits List(Of KDMesswerteSpalte)

End Class
