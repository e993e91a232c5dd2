''' <summary>
''' Which groups KISBaumProvider loads together with the address while the tree is built
''' (settings "KISUnterelementeLaden_..."); the others load on double-click.
''' </summary>
Public Class KISBaumUnterelementeLadenOption
    Public Property ProjektaufträgeLaden As Boolean
    Public Property RegievorgängeLaden As Boolean
    Public Property KassenbelegeLaden As Boolean
    Public Property PreisspiegelLaden As Boolean
    Public Property DebitorenLaden As Boolean
    Public Property KreditorenLaden As Boolean
    Public Property BestellungenLaden As Boolean
    Public Property TermineLaden As Boolean
    Public Property BriefeLaden As Boolean
End Class
