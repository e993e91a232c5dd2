Partial Public Class Tools_ZahlungsArtAendern

End Class
