''' <summary>
''' One article line read from an outside file (UGS, UGL, GAEB price reply) before it is taken into
''' the order; OK marks the lines to take over.
''' </summary>
Public Class clsDaten_FremdDateien_Row_Definition
    Public Property ID As Integer
    Public Property OK As Boolean
    Public Property HKZ As String
    Public Property BestellNummer As String
    Public Property Text1 As String
    Public Property Text2 As String
    Public Property Text3 As String
    Public Property LangText As String
    Public Property Stueck As Double
    Public Property MengenEinheit As String
    Public Property EK As Double
    Public Property VK1 As Double
    Public Property LfdNummer As Integer
    Public Property PosNrHW As String
End Class
