''' <summary>
''' Holds an address number, its address group and an image key together as one tag object.
''' </summary>
Public Class AdrBaumTag
    Property AdrNummer As Integer
    Property AdrGruppe As AdrGruppe
    Property ImageKey As String

    Public Sub New(ByVal nAdrNummer As Integer, ByVal nAdrGruppe As AdrGruppe, ByVal nImageKey As String)
        AdrNummer = nAdrNummer
        Me.AdrGruppe = nAdrGruppe
        ImageKey = nImageKey
    End Sub

End Class
