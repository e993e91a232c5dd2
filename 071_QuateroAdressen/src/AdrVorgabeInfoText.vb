''' <summary>The default font of the address info text (AdrBaum.AdressInfoTextFont).</summary>
Public Class AdrVorgabeInfoText

    Public Shared Function GetVorgabeAdressInfoTextFontDefaultValue() As Font
        Return New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point)
    End Function

End Class
