Partial Public Class KrediGetOPFilter

    Public Sub New()
    End Sub

    Public Sub New(ByVal Art As KrediRechArt)
        Me.Art = Art
    End Sub

    ''' <summary>
    ''' Search word from the search box: supplier number or name. Fuzzy finds it anywhere in the
    ''' name, otherwise the whole name must match. An empty word leaves both out.
    ''' </summary>
    Public Sub New(ByVal SuchBegriff As String, ByVal Ungenau As Boolean)
        If String.IsNullOrEmpty(SuchBegriff) Then Return
        LiefName = If(Ungenau, "%" & SuchBegriff & "%", SuchBegriff)
        LiefNr = SuchBegriff
    End Sub

    ''' <summary>
    ''' Narrows the list to exactly this invoice, whatever its state.
    ''' </summary>
    Public Sub CreateSuchBegriffSpezRech(ByVal RechNr As String)
        Art = KrediRechArt.Alle
        Me.RechNr = RechNr
    End Sub

End Class
