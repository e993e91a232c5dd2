''' <summary>
''' Delegate für Artikel, die als Neuartikel hinzugefügt wurden. 
''' </summary>
''' <param name="nArtikelNeu"></param>
Public Delegate Sub DelArtikelAngelegt(ByVal nArtikelNeu As ArtikelBase)
