Partial Public Class DebiGetOPFilter

    ' Kept for the registry, which rebuilds a saved filter through it.
    Public Sub New()
    End Sub

    Public Sub New(ByVal Art As DebiRechArt)
        Me.Art = Art
    End Sub

    ''' <summary>
    ''' Search word from the search box, taken as the search macros take an address: customer
    ''' number or name. Fuzzy finds it anywhere in the name, otherwise the whole name must match.
    ''' An empty word leaves both out.
    ''' </summary>
    Public Sub New(ByVal SuchBegriff As String, ByVal Ungenau As Boolean)
        If String.IsNullOrEmpty(SuchBegriff) Then Return
        KdName = If(Ungenau, "%" & SuchBegriff & "%", SuchBegriff)
        KdNr = SuchBegriff
    End Sub

    ''' <summary>
    ''' Narrows the list to exactly this invoice, whatever its state.
    ''' </summary>
    Public Sub CreateSuchBegriffSpezRechNr(ByVal RechNr As String)
        Art = DebiRechArt.Alle
        Me.RechNr = RechNr
    End Sub

End Class
