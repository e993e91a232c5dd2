''' <summary>
''' A non-inheritable holder of six distinct string constants; it has no other members, state or
''' behaviour.
''' </summary>
Public NotInheritable Class evrovanDragDropObjekte
    Public Const ProjektauftragPosition = "evrovanPJPos"
    Public Const RegiePosition = "evrovanRPos"
    Public Const Artikelident = "evrovanArtikelIdent"
    Public Const ProjektauftragSchnittstellenPosition = "evrovanPJSPos"
    Public Const Projektauftrag = "evrovanPJ"
    Public Const Regieauftrag = "evrovanRegie"
End Class
