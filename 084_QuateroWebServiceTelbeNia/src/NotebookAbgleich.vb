''' <summary>
''' Groups seven enums as nested types of NotebookAbgleich. The class itself declares no fields or
''' methods.
''' </summary>
Public Class NotebookAbgleich

    Public Enum AuftragsTyp
        Alle = 0
        Buero = 1
        Notebook = 2
        IPad = 3
        Cloud = 4
        Werkstatt = 5
        Montage = 6
        Wagen = 7
        Offen = 8
        Verarbeitet = 9
        RegieAuftrag = 10
        WebWertBrief = 11
    End Enum

    Public Enum AttachmentTyp
        Alle = 0
        Sonstiges = 1
        Signatur = 2
        PDF = 3
        Bild = 4
        UGL = 5
        ABA_PDF_Client = 6
    End Enum

    ''' <summary>
    ''' Values run from -3 to 11. Alle, iPadAbruf and alleAktivenOderNeueAttachments are negative,
    ''' and AlleAktiven takes 0.
    ''' </summary>
    Public Enum StatusTyp
        alleAktivenOderNeueAttachments = -3
        iPadAbruf = -2
        Alle = -1
        AlleAktiven = 0
        Neu = 1
        Gesehen = 2
        Bestaetigt = 3
        VomHandwerkerAbgelehnt = 4
        StorniertVomBuero = 5
        TeilErledigt = 6
        Zwischenbericht = 7
        LeistungErbracht = 8
        Erledigt = 9
        Archiviert = 10
        AngelegtVorOrt = 11
    End Enum

    ''' <summary>
    ''' Starts at 1, so 0, the default of an unset field of this type, matches no named member.
    ''' </summary>
    Public Enum PackTyp
        ungepackt = 1
        SevenZip = 2
        Zip = 3
    End Enum

    ''' <summary>
    ''' No explicit values: Alle is 0 and each later member adds one, so AGB is 7.
    ''' </summary>
    Public Enum StammdatenTyp
        Alle
        Artikel
        Adressen
        Monteure
        Textbausteine
        iPadConfig
        Logo
        AGB
    End Enum

    Public Enum AttachmentSourceTyp
        undefiniert = 0
        Notebook = 1
        Tablet = 2
    End Enum

    Public Enum AttachmentStatusTyp
        undefiniert = 0
        neuVomBuero = 1
        neuVomTablet = 2
        anstehendeUploads = 3
        Loading = 4
        ''' <summary>
        ''' Numbering jumps from Loading at 4 to geladen at 10, so 5 to 9 have no name.
        ''' </summary>
        geladen = 10
        ABA_versendet = 11
        ABA_gedruckt = 12
    End Enum


End Class
