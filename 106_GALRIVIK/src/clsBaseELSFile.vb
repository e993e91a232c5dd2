''' <summary>
''' Describes one ELS file and its records. clsBaseELS keeps the file path, a number and a date, and
''' derives the file name and folder from the path. clsBaseELSPosition is a flat record for one
''' line: most fields are raw text, while price, discount, price qualifier and VAT kind are typed.
''' </summary>
Public Class clsBaseELS
    Private strDateiPfad As String = ""
    Private strDateiname As String = ""
    Private strPfad As String = ""
    Private intNumber As Integer
    Private datDatum As Date
    Private listPositionen As List(Of clsBaseELSPosition)

    Public ReadOnly Property Number As Integer
        Get
            Return intNumber
        End Get
    End Property

    Public Sub New(ByVal Pfad As String, ByVal ELSNummer As Integer, ByVal Datum As Date)
        ' Assigning through the property rather than the field also fills Dateiname and Pfad.
        DateiPfad = Pfad
        intNumber = ELSNummer
        datDatum = Datum
    End Sub

    Public Property DateiPfad() As String
        Get
            Return strDateiPfad
        End Get
        Set(ByVal value As String)
            strDateiPfad = value
            ' For "C:\in\a.els" this gives "a.els" and "C:\in". A bare file name yields an empty
            ' folder.
            strDateiname = System.IO.Path.GetFileName(strDateiPfad)
            strPfad = System.IO.Path.GetDirectoryName(strDateiPfad)
        End Set
    End Property
    Public ReadOnly Property Pfad() As String
        Get
            Return strPfad
        End Get
    End Property
    Public ReadOnly Property Dateiname() As String
        Get
            Return strDateiname
        End Get
    End Property

    Public ReadOnly Property Datum() As Date
        Get
            Return datDatum
        End Get
    End Property

    ''' <summary>
    ''' Nothing until a list is assigned, because the constructor creates none.
    ''' </summary>
    Public Property Positionen() As List(Of clsBaseELSPosition)
        Get
            Return listPositionen
        End Get
        Set(ByVal value As List(Of clsBaseELSPosition))
            listPositionen = value
        End Set
    End Property
End Class

Public Class clsBaseELSPosition
    Public Property SatzArt As String = ""
    Public Property VKNAbsender As String = ""
    Public Property QualifierAbsender As String = ""
    Public Property VKNEmpfaenger As String = ""
    Public Property QualifierEmpfaenger As String = ""
    Public Property LieferscheinDatum As String = ""
    Public Property Lieferscheinnummer As String = ""
    Public Property BestellungVorgangNr As String = ""
    Public Property Artikelnummer As String = ""
    Public Property QualifierArtikelnummer As String = ""
    Public Property MengeGeliefert As String = ""
    ''' <summary>
    ''' Preis and Rabatt start at 0, and the qualifier and VAT fields start at their UNBEKANNT and
    ''' NichtDefiniert members.
    ''' </summary>
    Public Property Preis As Double = 0
    Public Property QualifierPreis As QuailifierPreisELS = QuailifierPreisELS.UNBEKANNT
    Public Property QualifierWKZ As String = ""
    Public Property Rabatt As Double = 0
    Public Property MWST As TypMWSTArt = TypMWSTArt.NichtDefiniert
    Public Property OptionalPart() As String()
    Public Property Fehlerhaft As Boolean = False
End Class
