''' <summary>The default font of the article tree; the registry values of the user override it.</summary>
Public Class ArtikelVorgabeArtikelBaumTextNeu

    Public Shared Function GetVorgabeArtikelBaumFontDefaultValue() As Font
        Return New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
    End Function

End Class

''' <summary>The default font of the article info text.</summary>
Public Class ArtikelVorgabeInfoTextneu

    Public Shared Function GetVorgabeArtikelInfoTextFontDefaultValue() As Font
        Return New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
    End Function

End Class
