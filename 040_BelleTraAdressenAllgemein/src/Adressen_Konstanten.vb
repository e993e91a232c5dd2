''' <summary>
''' Nix is -1, so an unset field of this type holds 0 and means Gleich, not Nix.
''' </summary>
Public Enum AdrEingrenzFilterVergleichOption
    Nix = -1
    Gleich = 0
    Ungleich = 1
    KleinerAls = 2
    GroeßerAls = 3
    KleinerOderGleich = 4
    GroeßerOderGleich = 5
    VonBis = 6
    Leer = 7
    NichtLeer = 8
End Enum

''' <summary>
''' Here too an unset field holds 0, which means Und.
''' </summary>
Public Enum AdrEingrenzFilterVerknüpfungOption
    Nix = -1
    Und = 0
    Oder = 1
End Enum

''' <summary>
''' An unset field holds 0, Keine, so no restriction applies.
''' </summary>
Public Enum EingrenzungSuche
    ''' <summary>
    ''' es wird nach der Volltextsuche gesucht ohne Einschränkung
    ''' </summary>
    Keine = 0
    ''' <summary>
    ''' Die frei wählbare Suchergebnisse werden auf Kunden eingeschränkt,
    ''' die z.B. eine Email eingetragen haben
    ''' </summary>
    NurMitEmail = 1
    ''' <summary>
    ''' Die frei wählbare Suchergebnisse werden auf Kunden eingeschränkt,
    ''' die z.B. eine Telefonnummer eingetragen haben
    ''' </summary>
    NurMitTelefon = 2
    ''' <summary>
    ''' Die frei wählbare Suchergebnisse werden auf Kunden eingeschränkt,
    ''' die z.B. eine Handynummer eingetragen haben
    ''' </summary>
    NurMitHandy = 3
    ''' <summary>
    ''' Die frei wählbare Suchergebnisse werden auf Kunden eingeschränkt,
    ''' wo mindestens eine Bankinfo eingetragen ist
    ''' </summary>
    NurMitBankInfo = 4

    NurMitFibuKonto = 5
End Enum
