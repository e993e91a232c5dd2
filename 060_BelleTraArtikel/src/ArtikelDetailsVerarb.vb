''' <summary>The processing blocks of the article row: which values the imports and price updates leave alone.</summary>
Public Class ArtikelDetailsVerarb
    Inherits ArtikelDetailsEinfach

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        MyBase.New(nArtikel, nMainForm, "?VK_blockieren", "?Artikel_blockieren", "?Warengruppe_Blockieren", "?Matchcode_Blockieren", "?Verlag_Blockieren", "?BundleBlockieren")
    End Sub

    Public ReadOnly Property check_VK_Blockieren As Control
        Get
            Return Feld("VK_blockieren")
        End Get
    End Property

End Class
