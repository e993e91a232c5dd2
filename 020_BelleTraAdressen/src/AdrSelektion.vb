''' <summary>
''' Carries a selection as plain settable data: one address group, one integer address number and
''' twelve free string fields, Userdef1 to Userdef12. It has no logic, checks or defaults of its
''' own.
''' </summary>
Public Class AdrSelektion
    Public Property AdrGruppe As BelleTra.Adressen.Allgemein.AdrGruppe
    Public Property AdrNummer As Integer
    Public Property Userdef1 As String
    Public Property Userdef2 As String
    Public Property Userdef3 As String
    Public Property Userdef4 As String
    Public Property Userdef5 As String
    Public Property Userdef6 As String
    Public Property Userdef7 As String
    Public Property Userdef8 As String
    Public Property Userdef9 As String
    Public Property Userdef10 As String
    Public Property Userdef11 As String
    Public Property Userdef12 As String
End Class
