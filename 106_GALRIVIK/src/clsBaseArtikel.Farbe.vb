''' <summary>
''' The colour group of a search result, as the result lists colour it.
''' </summary>
Public Enum SuchErgebnisFarbe
    Standard
    IstEbook
    IstCDDVD
    ''' <summary>The article is marked as already in the order book.</summary>
    IstBuch
End Enum

Partial Public Class clsBaseArtikel

    ''' <summary>The colour group: order book first, then an eBook kept out of the export, then CD/DVD when highlighted.</summary>
    Public Function FarbeArtikelErmitteln() As SuchErgebnisFarbe
        Dim objUtil As New clsUtils
        If HervorhebenBestellbuch Then Return SuchErgebnisFarbe.IstBuch
        If objUtil.checkAndDisableEbook(Me) Then Return SuchErgebnisFarbe.IstEbook
        If ObjectHandler.Grunddaten.Allgemein.Color_Hervorheben_CD_DVD_Active AndAlso objUtil.isCDDVD(Me) Then Return SuchErgebnisFarbe.IstCDDVD
        Return SuchErgebnisFarbe.Standard
    End Function

End Class
