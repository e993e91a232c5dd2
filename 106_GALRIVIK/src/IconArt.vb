''' <summary>
''' Fifteen icon kinds take the values 0 to 14 in the order listed.
''' </summary>
Public Enum IconArt
    BOOK
    EBOOK
    DVD
    CDROM
    CDAUDIO
    HILFE
    BOOKNOTFOUND
    NONBOOK
    Zeitschrift
    Kalender
    VIDEO
    VIDEOCD
    VIDEODVD
    Computer
    Spielzeug

End Enum
