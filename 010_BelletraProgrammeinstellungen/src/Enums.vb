''' <summary>
''' Declares the choices for the settings window's setup view and, below it, the text categories and
''' the document-specific text kinds used by the settings screens.
''' </summary>
Public Enum Setup_EingabeSettingAnsicht As Integer
    ELSEinstellungen = 0
    ArtikelFlop = 1
    ArtikelTop = 2
    Bestellprogramm = 3
    ELSholen = 4
    Verkaufsdaten = 5
    PfadzuHilfe = 6
End Enum

Public Enum VorSchlussZahlTextViewAnsicht As Integer
    Undefiniert = 0
    Vortexte = 1
    Schlusstexte = 2
    Zahltexte = 3
End Enum

''' <summary>
''' The tens digit holds the text category, matching VorSchlussZahlTextViewAnsicht, and the units
''' digit holds the document type. For example, Rechnung_Zahltexte 31 is category 3 for document 1.
''' Remission instead puts 12 after its category digit.
''' </summary>
Public Enum VorSchlussZahlTextartViewAnsicht As Integer
    Abo_Lieferschein_Vortexte = 15
    Abo_Lieferschein_Schlusstexte = 25
    Abo_Lieferschein_Zahltexte = 35
    Abo_Rechnung_Vortexte = 16
    Abo_Rechnung_Schlusstexte = 26
    Abo_Rechnung_Zahltexte = 36
    Angebot_Vortexte = 10
    Angebot_Schlusstexte = 20
    Angebot_Zahltexte = 30
    Auftragsbestätigung_Vortexte = 14
    Auftragsbestätigung_Schlusstexte = 24
    Auftragsbestätigung_Zahltexte = 34
    Gutschriften_Vortexte = 18
    Gutschriften_Schlusstexte = 28
    Gutschriften_Zahltexte = 38
    Lieferschein_Vortexte = 12
    Lieferschein_Schlusstexte = 22
    Lieferschein_Zahltexte = 32
    Rechnung_Vortexte = 11
    Rechnung_Schlusstexte = 21
    Rechnung_Zahltexte = 31
    Remission_Vortexte = 112
    Remission_Schlusstexte = 212
    Remission_Zahltexte = 312
    Sammelrechnung_Vortexte = 13
    Sammelrechnung_Schlusstexte = 23
    Sammelrechnung_Zahltexte = 33
End Enum
