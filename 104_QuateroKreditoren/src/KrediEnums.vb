' The option types of the creditors' filters and views, which the files use and no file declares.
' The values of the filter options are the ones the combo boxes of KrediVerwZahlEingrenzung give
' and are handed on as they are.

Public Enum KrediFilterBankeinzug
    Alle = 0
    MitBankeinzug = 1
    OhneBankeinzug = 2
End Enum

Public Enum KrediFilterZahlungGesperrt
    Alle = -1
    NichtGesperrt = 0
    Gesperrt = 1
End Enum

Public Enum KrediVerwGutschriftenAuswahlOption
    Alle = 0
    OffeneGutschriften = 1
    VerrechneteGutschriften = 2
End Enum

''' <summary>The modes of the open-items window Krediuebersicht.</summary>
Public Enum KrediuebersichtStatus As Integer
    Ansehen = 0
    Bearbeiten = 1
    Anlegen = 2
    Zahlungsausgang = 3
End Enum
