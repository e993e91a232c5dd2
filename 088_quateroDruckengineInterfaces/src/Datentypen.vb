''' <summary>
''' Plain data carriers for the print engine: checklist captions and HTML tab texts that start as
''' empty strings, a date placeholder record and a cash-discount instalment record that both keep
''' their placeholder text and its position in a string, and a flag enum of preview display options.
''' </summary>
Public Class clsRegieSpezialDruckvariablen
    Public Property ChecklisteBezeichnung As String = ""
    Public Property ChecklisteHTMLTab As String = ""
    Public Property ChecklisteIndividuellBezeichnung As String = ""
    Public Property ChecklisteIndividuellHTMLTab As String = ""
End Class
Public Class clsDatumPlatzhalter
    Public Property RechnungDatum As Date
    Public Property Platzhalter As String
    Public Property Zieldatum As Date
    Public Property PosInString As Integer
End Class

Public Class clsSkontoTeilbetrag
    Public Property RechnungDatum As Date
    Public Property SkontoSatz As Double
    Public Property SkontoZiel As Integer
    Public Property SkontoZieldatum As Date
    Public Property SkontoBasisbetrag As Double
    Public Property SkontoBetrag As Double
    Public Property SkontoEndBetrag As Double
    Public Property PosInString As Integer
    Public Property Platzhalter As String
End Class
Public Class Datentypen

    Public Enum TypPreviewAnzeigeOptionen
        SeiteXvonY = &H1
        eMailErstellen = &H2
        PDFErstellen = &H4
        Speichern = &H8
        Einstellungen = &H10
        SeitenNavButtons = &H20
        Drucken = &H40
        ''' <summary>
        ''' Equals the seven flags above combined, 1+2+4+8+16+32+64 = 127 (&amp;H7F), so a bitwise
        ''' And with any single flag stays nonzero, while Keine (0) sets none.
        ''' </summary>
        AlleMöglichkeiten = &H7F
        Keine = &H0
    End Enum
End Class
