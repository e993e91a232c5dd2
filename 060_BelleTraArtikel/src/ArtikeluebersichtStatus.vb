''' <summary>
''' The state of the article screen (ArtikelMain.AnsichtStatus). Ansehen is 0, so an unset variable of
''' this type starts in it.
''' </summary>
Public Enum ArtikeluebersichtStatus
    Ansehen = 0
    Bearbeiten
    Anlegen
End Enum
