''' <summary>
''' Kinds of contact entry: Telefon is 1 and each following member counts up to Hyperlink at 5,
''' while Nix is -1 and sits outside that range.
''' </summary>
Public Enum AdrKontaktTyp
    Nix = -1
    Telefon = 1
    Handy
    Fax
    EMail
    Hyperlink
End Enum
