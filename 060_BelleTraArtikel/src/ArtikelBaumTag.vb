''' <summary>
''' Holds an article ident and its image key, both set by the constructor.
''' </summary>
Public Class ArtikelBaumTag
	Public Property ArtikelIdent As Long
	Public Property ImageKey As String
	Public Sub New(nArtikelIdent As Long, nImageKey As String)
		ArtikelIdent = nArtikelIdent
		ImageKey = nImageKey
	End Sub

End Class
